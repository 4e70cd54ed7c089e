/*
 * Makes an unchecked DateTimePicker show blank by switching it to a one-space custom format, and
 * shows the caller's format once it is checked. The first call for a picker whose Tag is null does
 * the setup. It adds a "Clear Date" button to the picker's parent, stores the form and format in
 * the picker's Tag, and hooks ValueChanged so each later change reapplies the format. It then runs
 * the clear handler once so the picker starts blank. A non-null Tag marks the picker as already
 * set up, so later calls only restyle it.
 */
using System;
using System.Windows.Forms;

/// <summary>
/// Gives a DateTimePicker an empty look while unchecked, plus a "Clear Date" button beside it that
/// unchecks and blanks it. The add-in's VB forms use it too.
/// </summary>
public static class DateTimePickerControlFix
{
    public static void dateTimePickerFix(Form aForm, DateTimePicker aDateTimePickerControl, string CustomFormat)
    {
        if (aDateTimePickerControl.Checked)
        {
            aDateTimePickerControl.Enabled = true;
            aDateTimePickerControl.Format = DateTimePickerFormat.Custom;
            aDateTimePickerControl.CustomFormat = CustomFormat;
        }
        else
        {
            aDateTimePickerControl.Format = DateTimePickerFormat.Custom;
            // A single-space format renders as blank text while the picker keeps its value.
            aDateTimePickerControl.CustomFormat = " ";
        }

        // A picker that already has a Tag of any kind gets no button and no handler.
        if (aDateTimePickerControl.Tag == null)
        {
            // add button
            Button btn = new Button();
            btn.Text = "Clear Date";
            btn.Tag = aDateTimePickerControl;
            // The Tag is set before the initial clear below, so any call back into this method
            // through ValueChanged sees a non-null Tag and adds no second button.
            aDateTimePickerControl.Tag = new tagArgs(aForm, CustomFormat);

            // The picker must already have a Parent, or this throws.
            aDateTimePickerControl.Parent.Controls.Add(btn);
            // Places the button 5 pixels right of the picker: Left 10 and Width 120 give 135.
            btn.Left = aDateTimePickerControl.Left + aDateTimePickerControl.Width + 5;
            btn.Top = aDateTimePickerControl.Top;
            btn.Height = aDateTimePickerControl.Height;
            btn.Click += new EventHandler(clearDateClicked);
            aDateTimePickerControl.ValueChanged += new EventHandler(DateTimePicker_ValueChanged);


            // send clear date signal ( for first initial display)
            clearDateClicked(btn, new EventArgs());
        }
    }

    #region refresher methods

    static void DateTimePicker_ValueChanged(Object sender, EventArgs e)
    {
        // A Tag that is not a tagArgs makes this handler do nothing.
        tagArgs ct = ((DateTimePicker)sender).Tag as tagArgs;
        if (ct != null)
        {
            dateTimePickerFix(ct.form, sender as DateTimePicker, ct.customFormat);
        }
    }

    static void clearDateClicked(Object sender, EventArgs e)
    {
        Button b = (sender as Button);
        if (b != null)
        {
            DateTimePicker dtp = b.Tag as DateTimePicker;
            if (dtp != null)
            {
                dtp.Checked = false;
                dtp.Text = "";
            }
        }
    }
    #endregion


    #region helper classes
    private class tagArgs
    {
        private Form m_form;
        private string m_customFormat;

        public Form form { get { return m_form; } set { m_form = value; } }
        public string customFormat { get { return m_customFormat; } set { m_customFormat = value; } }

        public tagArgs(Form form, string customFormat) { m_form = form; m_customFormat = customFormat; }
    }

    #endregion
}
