using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

/// <summary>
/// Links two groups of radio buttons (or check boxes) to a shared set of controls: checking an
/// "enable" button enables them, and any change on a "disable" button disables them.
/// </summary>
public class RBController
{
    #region helper class
    private class RBControls
    {
        private bool m_shouldEnable;
        private List<Control> m_controls;

        public bool shouldEnable { get { return m_shouldEnable; } set { m_shouldEnable = value; } }
        public List<Control> controls { get { return m_controls; } set { m_controls = value; } }

        public List<ButtonBase> buttons = new List<ButtonBase>();

        public RBControls(IEnumerable<ButtonBase> rb, bool enable)
        {
            controls = new List<Control>();
            shouldEnable = enable;
            foreach (ButtonBase r in rb)
            {
                // Each handler carries its own group, so a button linked to several controllers
                // switches the controls of every one of them.
                buttons.Add(r);
                if (r is RadioButton) ((RadioButton)r).CheckedChanged += (s, e) => rb_CheckedChanged(this, ((RadioButton)s).Checked);
                else ((CheckBox)r).CheckedChanged += (s, e) => rb_CheckedChanged(this, ((CheckBox)s).Checked);
            }
        }
    }
    #endregion

    private RBControls _enable;
    private RBControls _disable;

    public RBController(List<RadioButton> rbEnable, List<RadioButton> rbDisable)
    {
        _enable = new RBControls(rbEnable, true);
        _disable = new RBControls(rbDisable, false);
    }

    /// <summary>The same with check boxes: ticking an "enable" box enables the controls.</summary>
    public RBController(List<CheckBox> cbEnable, List<CheckBox> cbDisable)
    {
        _enable = new RBControls(cbEnable, true);
        _disable = new RBControls(cbDisable, false);
    }

    public void AddControl(Control control)
    {
        // The same control goes into both groups so either side can switch it, and it starts
        // enabled only if an enable button is already checked.
        _enable.controls.Add(control);
        _disable.controls.Add(control);
        control.Enabled = _enable.buttons.Exists(b => b is RadioButton ? ((RadioButton)b).Checked : ((CheckBox)b).Checked);
    }
    /// <summary>
    /// Links the controls of a group box, chosen by kind: controls inside group boxes within it
    /// (looked through with the same choice), check boxes, radio buttons, text boxes, combo boxes,
    /// date pickers, labels and any other kind. The buttons that drive this controller, and the
    /// radio buttons beside them (the other answers of their question), are never linked.
    /// </summary>
    public void AddControlsFromGroupBox(GroupBox groupBox, bool innerGroupBoxes, bool checkBoxes, bool radioButtons, bool textBoxes,
                                        bool comboBoxes, bool datePickers, bool labels, bool others)
    {
        foreach (Control c in groupBox.Controls)
        {
            if (c is GroupBox)
            {
                if (innerGroupBoxes)
                    AddControlsFromGroupBox((GroupBox)c, true, checkBoxes, radioButtons, textBoxes, comboBoxes, datePickers, labels, others);
                continue;
            }
            if (_enable.buttons.Contains(c as ButtonBase) || _disable.buttons.Contains(c as ButtonBase)) continue;
            if (c is RadioButton && _enable.buttons.Concat(_disable.buttons).Any(b => b is RadioButton && b.Parent == c.Parent)) continue;
            bool wanted = c is CheckBox ? checkBoxes : c is RadioButton ? radioButtons : c is TextBoxBase ? textBoxes
                        : c is ComboBox ? comboBoxes : c is DateTimePicker ? datePickers : c is Label ? labels : others;
            if (wanted) AddControl(c);
        }
    }

    /// <summary>
    /// Blanks every disabled input among the controls and those inside them, so a form saves no
    /// value the user could not change: unticks, empties texts and lists, blanks date pickers as Clear Date does.
    /// </summary>
    public static void clearDisabledFields(Control.ControlCollection controls)
    {
        foreach (Control c in controls)
        {
            if (!c.Enabled)
            {
                if (c is CheckBox) ((CheckBox)c).Checked = false;
                else if (c is RadioButton) ((RadioButton)c).Checked = false;
                else if (c is TextBoxBase) c.Text = "";
                else if (c is ComboBox) { ((ComboBox)c).SelectedIndex = -1; c.Text = ""; }
                else if (c is DateTimePicker) { ((DateTimePicker)c).Checked = false; c.Text = ""; }
            }
            clearDisabledFields(c.Controls);
        }
    }

    private static void rb_CheckedChanged(RBControls rbc, bool isChecked)
    {
        if (rbc != null)
        {
            // An enable button that becomes unchecked also disables the controls, so the last
            // event raised decides the final state.
            if (isChecked && rbc.shouldEnable)
            {
                enableControls(rbc);
            }

            else
            {
                disableControls(rbc);
            }
        }
    }

    private static void enableControls(RBControls rbc)
    {

        foreach (Control c in rbc.controls)
        {
            c.Enabled = true;
        }


    }
    private static void disableControls(RBControls rbc)
    {
        foreach (Control c in rbc.controls)
        {
            c.Enabled = false;
        }
    }


}
