using System;
using System.Linq;
using System.Windows.Forms;

/// <summary>Works a popup the chart opens modally, the way a user would: once it shows, the action runs on it.</summary>
public static class Popups
{
    public static void WhenOpen<T>(Action<T> act) where T : Form
    {
        EventHandler handler = null;
        handler = (s, e) =>
        {
            T form = Application.OpenForms.OfType<T>().FirstOrDefault(f => f.Visible);
            if (form == null) return;
            Application.Idle -= handler;
            act(form);
        };
        Application.Idle += handler;
    }

    public static T Named<T>(Control root, string name) where T : Control
    {
        return (T)root.Controls.Find(name, true)[0];
    }

    public static void Tick(Control root, string text)
    {
        foreach (Control c in root.Controls)
        {
            if (c is CheckBox && c.Text == text) ((CheckBox)c).Checked = true;
            Tick(c, text);
        }
    }

    public static void Click(Form form, string button)
    {
        Named<Button>(form, button).PerformClick();
    }
}

/// <summary>The host application's part the popups use: the dropdown lists of its lookups.</summary>
public class Host
{
    public Lookups lookups { get; } = new Lookups();

    public class Lookups
    {
        public string getValuesList(string category, string scope, bool includeExtended) { return "Lab A\nLab B"; }
        public string UserSelect(string category, string scope, string current, bool includeExtended, string caption) { return ""; }
    }
}
