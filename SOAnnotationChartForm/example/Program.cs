// Example start of the annotation chart: the chart control with the four default diagrams, in a
// window as a form would host it. The small Host class plays the host application's part the
// popups need: the dropdown lists of its lookups.
using System;
using System.Windows.Forms;

static class Program
{
    [STAThread]
    static void Main()
    {
        var form = new Form { Text = "Annotation chart", ClientSize = new System.Drawing.Size(700, 880) };
        var chart = new SOAnnotationChartControl.SOAnnotationChartControl
        {
            Dock = DockStyle.Fill,
            g_ManagerApplication = new Host(),
            isInTreatmentArm = true,
        };
        form.Controls.Add(chart);
        chart.setParentForm(form);
        chart.setDiagrams(new SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions(), 0);
        chart.changeDescriptorImageHeaderText("Example");
        Application.Run(form);
    }
}

public class Host
{
    public Lookups lookups { get; } = new Lookups();

    public class Lookups
    {
        /// <summary>The values of a lookup category, one a line.</summary>
        public string getValuesList(string category, string scope, bool includeExtended)
        {
            return category == "ASBiopsyPopup.SentTo" ? "Pathology lab\nDermatopathology" : "Complete\nPartial\nNone";
        }

        /// <summary>The host's picker; this example has none and picks nothing.</summary>
        public string UserSelect(string category, string scope, string current, bool includeExtended, string caption)
        {
            return "";
        }
    }
}
