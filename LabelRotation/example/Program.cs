// Example start of the LabelRotation control: a form with two labels turned to different angles.
using System;
using System.Drawing;
using System.Windows.Forms;

static class Program
{
    [STAThread]
    static void Main()
    {
        var form = new Form { Text = "LabelRotation", ClientSize = new Size(320, 220) };
        form.Controls.Add(new LabelRotation { NewText = "Turned 45 degrees", RotateAngle = 45, Location = new Point(10, 10) });
        form.Controls.Add(new LabelRotation { NewText = "Upright", RotateAngle = 90, Location = new Point(220, 10) });
        Application.Run(form);
    }
}
