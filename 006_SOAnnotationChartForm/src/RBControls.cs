using System.Collections.Generic;
using System.Windows.Forms;

/// <summary>
/// Links two radio button groups to a shared set of controls: checking an "enable" button enables
/// them, and any change on a "disable" button disables them.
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

        public RBControls(List<RadioButton> rb, bool enable)
        {
            controls = new List<Control>();
            shouldEnable = enable;
            foreach (RadioButton r in rb)
            {
                // The Tag carries the group, and the static handler reads it back, so these
                // buttons must not use Tag for anything else.
                r.Tag = this;
                r.CheckedChanged += new System.EventHandler(rb_CheckedChanged);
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

    public void AddControl(Control control)
    {
        // The same control goes into both groups so either side can switch it, and it starts
        // disabled until an enable button is checked.
        _enable.controls.Add(control);
        _disable.controls.Add(control);
        control.Enabled = false;
    }
    private static void rb_CheckedChanged(object sender, System.EventArgs e)
    {
        RadioButton rb = (RadioButton)sender;
        if (rb != null)
        {
            RBControls rbc = (RBControls)rb.Tag;
            // An enable button that becomes unchecked also disables the controls, so the last
            // event raised decides the final state.
            if (rb.Checked && rbc.shouldEnable)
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
