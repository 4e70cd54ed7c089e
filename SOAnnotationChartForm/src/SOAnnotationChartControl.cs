/*
 * A WinForms user control that builds its whole interface in code. Tab 0 holds the diagram picker,
 * the tool bar and the chart, and tab 1 holds cytology inputs generated from the CytologyResults
 * and ManagementPlan tables. Most public methods hand straight on to the chart. Tool buttons are
 * check boxes whose checked state follows the chart's CurrentAnnotationTypeChanged event through
 * showCurrentTool. A diagram choice flows from setDiagrams to the picker selection, then to
 * showDiagram and chart.setDiagramImage. Cytology inputs are kept by name in cytologyInputs and
 * mapped to and from CytologyFields properties by reflection, so input names and property names
 * must stay in step.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

namespace SOAnnotationChartControl
{
    /// <summary>
    /// The control the forms host: tab 0 is the diagram editor (diagram picker, tools, the chart),
    /// tab 1 the cytology results and management plan (CytologyFields).
    /// </summary>
    public partial class SOAnnotationChartControl : UserControl
    {
        private readonly TabControl tabs = new TabControl { Dock = DockStyle.Fill };
        private readonly SOAnnotationChart chart = new SOAnnotationChart { Dock = DockStyle.Fill };
        private readonly Panel diagramPanel = new Panel { Dock = DockStyle.Top, Height = 30 };
        private readonly ComboBox cboDiagram = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList, Left = 60, Top = 4, Width = 300 };
        private readonly FlowLayoutPanel toolPanel = new FlowLayoutPanel { Dock = DockStyle.Top, Height = 32, WrapContents = false };
        /// <summary>
        /// There is one button per annotation type; addTool overwrites the entry if a type were
        /// added twice.
        /// </summary>
        private readonly Dictionary<SOAnnotationChart.AnnotationType, CheckBox> toolButtons = new Dictionary<SOAnnotationChart.AnnotationType, CheckBox>();
        private readonly Button btnColor = new Button { Text = "Color...", Width = 56, Height = 24 };
        private readonly Label lblLine = new Label { Text = "Line:", AutoSize = true, Padding = new Padding(0, 6, 0, 0) };
        /// <summary>
        /// The range is 1 to 10. Its value reaches chart.lineWidth only through ValueChanged.
        /// </summary>
        private readonly NumericUpDown numLine = new NumericUpDown { Minimum = 1, Maximum = 10, Value = 2, Width = 40 };
        /// <summary>
        /// Its state reaches chart.autoRevert only through CheckedChanged.
        /// </summary>
        private readonly CheckBox chkAutoRevert = new CheckBox { Text = "Auto revert", Checked = true, AutoSize = true, Padding = new Padding(4, 4, 0, 0) };
        /// <summary>
        /// Maps each input's Name to the input; filled by addInput while the cytology tab is built.
        /// </summary>
        private readonly Dictionary<string, Control> cytologyInputs = new Dictionary<string, Control>();
        /// <summary>
        /// Backs cboDiagram: picker item i shows diagrams[i], and the two lists are rebuilt
        /// together in setDiagrams.
        /// </summary>
        private List<SOANNOptions.Diagram> diagrams = new List<SOANNOptions.Diagram>();

        public SOAnnotationChartControl()
        {
            Size = new Size(689, 874);
            var editor = new TabPage("Lesions");
            // The add order matters for docking. The last control added is docked first, so
            // diagramPanel sits at the top, toolPanel below it, and the chart fills what is left.
            editor.Controls.Add(chart);
            editor.Controls.Add(toolPanel);
            editor.Controls.Add(diagramPanel);
            diagramPanel.Controls.Add(new Label { Text = "Diagram:", Left = 4, Top = 8, AutoSize = true });
            diagramPanel.Controls.Add(cboDiagram);
            // Every selection change, including the one setDiagrams makes, reloads the picture.
            cboDiagram.SelectedIndexChanged += (s, e) => showDiagram();
            // "Select" is the button for AnnotationType.None.
            addTool("Select", SOAnnotationChart.AnnotationType.None);
            addTool("Lesion", SOAnnotationChart.AnnotationType.Lesion);
            addTool("Marker", SOAnnotationChart.AnnotationType.Marker);
            addTool("Biopsy", SOAnnotationChart.AnnotationType.Biopsy);
            addTool("Rectangle", SOAnnotationChart.AnnotationType.Rectangle);
            addTool("Draw", SOAnnotationChart.AnnotationType.Polyline);
            addTool("Text", SOAnnotationChart.AnnotationType.Text);
            toolPanel.Controls.AddRange(new Control[] { btnColor, lblLine, numLine, chkAutoRevert });
            btnColor.Click += btnColor_Click;
            numLine.ValueChanged += (s, e) => chart.lineWidth = (float)numLine.Value;
            chkAutoRevert.CheckedChanged += (s, e) => chart.autoRevert = chkAutoRevert.Checked;
            chart.CurrentAnnotationTypeChanged += (s, e) => showCurrentTool();
            // Checks the button that matches the chart's starting type before any event has fired.
            showCurrentTool();

            var cytology = new TabPage("Cytology / Management Plan") { AutoScroll = true };
            buildCytologyTab(cytology);
            tabs.TabPages.Add(editor);
            tabs.TabPages.Add(cytology);
            Controls.Add(tabs);
        }

        #region Properties the forms set

        public object g_ManagerApplication
        {
            get { return chart.g_ManagerApplication; }
            set { chart.g_ManagerApplication = value; }
        }

        /// <summary>The forms' database connection (ADODB.Connection); the chart itself reads nothing from it.</summary>
        public object gcn_SO { get; set; }

        /// <summary>Whether the lesion popup asks "Treated?" (and the index lesion number).</summary>
        public bool isInTreatmentArm
        {
            get { return chart.isInTreatmentArm; }
            set { chart.isInTreatmentArm = value; }
        }

        /// <summary>Handed on to the biopsy popup.</summary>
        public bool isNewDoc
        {
            get { return chart.isNewDoc; }
            set { chart.isNewDoc = value; }
        }

        #endregion

        #region Tools

        /// <summary>
        /// AutoCheck is off, so clicking a button never toggles it by itself; only showCurrentTool
        /// sets its check.
        /// </summary>
        private void addTool(string text, SOAnnotationChart.AnnotationType type)
        {
            var button = new CheckBox { Text = text, Appearance = Appearance.Button, AutoCheck = false, AutoSize = true, TextAlign = ContentAlignment.MiddleCenter };
            button.Click += (s, e) => selectTool(s, type);
            toolButtons[type] = button;
            toolPanel.Controls.Add(button);
        }

        /// <summary>A tool chosen by hand starts afresh: no lesion carried over from Add Biopsy.</summary>
        private void selectTool(object sender, SOAnnotationChart.AnnotationType type)
        {
            // Both resets run before the new type is set, so the new tool does not start from the
            // earlier state.
            chart.AutoRevertStateFix();
            chart.nullifyLastMA();
            chart.setCurrentAnnotationType(sender, type);
        }

        private void showCurrentTool()
        {
            // Exactly the button for CurrentType ends up checked, and none is checked if that type
            // has no button.
            foreach (KeyValuePair<SOAnnotationChart.AnnotationType, CheckBox> tool in toolButtons)
                tool.Value.Checked = tool.Key == chart.CurrentType;
        }

        /// <summary>
        /// Lets a form pick the lesion tool in code, through the same path as a click.
        /// </summary>
        public void btnLesionTool_Click(object sender, EventArgs e)
        {
            selectTool(sender, SOAnnotationChart.AnnotationType.Lesion);
        }

        private void btnColor_Click(object sender, EventArgs e)
        {
            // Cancelling the dialog leaves drawColor unchanged, and the using block disposes the
            // dialog either way.
            using (var dialog = new ColorDialog { Color = chart.drawColor })
                if (dialog.ShowDialog(FindForm()) == DialogResult.OK) chart.drawColor = dialog.Color;
        }

        /// <summary>Shows the tools the options ask for (there is no tool for ShowInjuryTool).</summary>
        public void setOptions(SOANNOptions options)
        {
            // options must not be null. All seven dictionary keys exist because the constructor
            // adds a button for each type.
            SOANNOptions.ToolOptions o = options.Options;
            toolButtons[SOAnnotationChart.AnnotationType.None].Visible = o.ShowSelectTool;
            toolButtons[SOAnnotationChart.AnnotationType.Lesion].Visible = o.ShowLesionTool;
            toolButtons[SOAnnotationChart.AnnotationType.Marker].Visible = o.ShowMarkerTool;
            toolButtons[SOAnnotationChart.AnnotationType.Biopsy].Visible = o.ShowBiopsyTool;
            toolButtons[SOAnnotationChart.AnnotationType.Rectangle].Visible = o.ShowRectangleTool;
            toolButtons[SOAnnotationChart.AnnotationType.Polyline].Visible = o.ShowDrawTool;
            toolButtons[SOAnnotationChart.AnnotationType.Text].Visible = o.ShowTextTool;
            btnColor.Visible = o.ShowColorTool;
            // One flag shows or hides both the label and the number box.
            lblLine.Visible = numLine.Visible = o.ShowLineThickness;
            chkAutoRevert.Visible = o.ShowAutoRevert;
        }

        public void hideAllTools()
        {
            // This hides the whole bar; the buttons keep the Visible values setOptions gave them.
            toolPanel.Visible = false;
        }

        public void hideDiagramSelection()
        {
            diagramPanel.Visible = false;
        }

        public void selectTab(int index)
        {
            tabs.SelectedIndex = index;
        }

        /// <summary>The form the popups open over.</summary>
        public void setParentForm(Form parent)
        {
            chart.popupOwner = parent;
        }

        #endregion

        #region Diagrams

        /// <summary>The four exam positions, used when a form hands over no diagrams.</summary>
        private static List<SOANNOptions.Diagram> defaultDiagrams()
        {
            // The files are looked up beside the library by showDiagram.
            return new List<SOANNOptions.Diagram>
            {
                new SOANNOptions.Diagram { Title = "Exam Position: Lithotomy", FileName = "lithotomy.png" },
                new SOANNOptions.Diagram { Title = "Exam Position: Posterior or Knee-Chest", FileName = "posterior-kneechest.png" },
                new SOANNOptions.Diagram { Title = "Exam Position: Right Lateral", FileName = "right-lateral.png" },
                new SOANNOptions.Diagram { Title = "Exam Position: Left Lateral", FileName = "left-lateral.png" },
            };
        }

        /// <summary>Fills the diagram picker and shows the diagram at index (kept within the list).</summary>
        public void setDiagrams(SOANNOptions options, int index)
        {
            // A form's list is copied, so later changes to options.Diagrams don't alter the
            // picker. Null options, a null list or an empty list all give the four defaults.
            diagrams = options != null && options.Diagrams != null && options.Diagrams.Count > 0 ? options.Diagrams.ToList() : defaultDiagrams();
            cboDiagram.Items.Clear();
            foreach (SOANNOptions.Diagram d in diagrams) cboDiagram.Items.Add(d.Title ?? "");
            // The index is clamped to the list. With four diagrams, 7 becomes 3 and -1 becomes 0.
            cboDiagram.SelectedIndex = Math.Max(0, Math.Min(index, diagrams.Count - 1));
            // Loads the picture whether or not the selection event has already done so.
            showDiagram();
        }

        public int getDiagramIndex()
        {
            // Gives -1 when nothing is selected.
            return cboDiagram.SelectedIndex;
        }

        public string getSelectedDiagramTitle()
        {
            int i = cboDiagram.SelectedIndex;
            // Gives "" for an out-of-range selection, though a null Title is returned as it is.
            return i >= 0 && i < diagrams.Count ? diagrams[i].Title : "";
        }

        /// <summary>Loads the chosen diagram's picture, looked for beside this library when the name has no folder.</summary>
        private void showDiagram()
        {
            int i = cboDiagram.SelectedIndex;
            Image image = null;
            if (i >= 0 && i < diagrams.Count && !string.IsNullOrEmpty(diagrams[i].FileName))
            {
                // Path.Combine returns FileName unchanged when it is rooted, so a full path is
                // used as given.
                string path = Path.Combine(Path.GetDirectoryName(typeof(SOAnnotationChart).Assembly.Location), diagrams[i].FileName);
                // A missing file leaves image null, and the chart is handed null.
                if (File.Exists(path))
                    using (var stream = new MemoryStream(File.ReadAllBytes(path)))
                        image = new Bitmap(Image.FromStream(stream));
            }
            chart.setDiagramImage(image);
        }

        #endregion

        #region Annotations

        public SOAnnotationChart getSOAnnotationChartInstance()
        {
            return chart;
        }

        public SOAnnotationChart.AnnotationList getAnnotationList()
        {
            return chart.getAnnotationList();
        }

        /// <summary>The annotations as JSON; "" when there are none.</summary>
        public string getSerializedAnnotations()
        {
            return chart.serialize();
        }

        /// <summary>
        /// Loads annotations saved by getSerializedAnnotations. locked: they can't be changed (a
        /// history view); overlay: they are laid over what is there, locked and drawn OrangeRed,
        /// until DeleteAllLockedAndOrangeRedAnnotations takes them away.
        /// </summary>
        public void setSerializedAnnotations(string json, bool locked, bool overlay)
        {
            chart.load(json, locked, overlay);
        }

        /// <summary>Writes a text at percent coordinates of the diagram, as a title of the laid-over set.</summary>
        public void writeText(int x, int y, string text)
        {
            chart.writeText(x, y, text);
        }

        /// <summary>The header (study ID and date) drawn above the diagram in getChartImage.</summary>
        public void changeDescriptorImageHeaderText(string text)
        {
            chart.setHeaderText(text);
        }

        public Image getChartImage()
        {
            return chart.chartImage();
        }

        public string getClinicalDescriptors()
        {
            return chart.clinicalDescriptors();
        }

        /// <summary>The ID the next lesion gets, fixed (review of a known lesion).</summary>
        public void setLesionIDOverride(string lesionID)
        {
            chart.setLesionIDOverride(lesionID);
        }

        /// <summary>The lesion's earlier biopsies and every known biopsy, so new biopsy IDs don't repeat them.</summary>
        public void setLesionBiopsies(List<SOAnnotationChart.AnnotationList.BiopsyAnnotationData> lesionBiopsies, List<SOAnnotationChart.AnnotationList.BiopsyAnnotationData> allBiopsies)
        {
            // The lesion's biopsies come first and then all biopsies. A null list counts as empty,
            // and duplicates are not removed here.
            chart.setEarlierBiopsies((lesionBiopsies ?? new List<SOAnnotationChart.AnnotationList.BiopsyAnnotationData>())
                .Concat(allBiopsies ?? new List<SOAnnotationChart.AnnotationList.BiopsyAnnotationData>()));
        }

        #endregion

        #region Cytology tab

        /// <summary>
        /// Each row is a name suffix and a label. The order sets the layout of five per row, so the
        /// nine results fill two rows.
        /// </summary>
        private static readonly string[][] CytologyResults =
        {
            new[] { "neg", "Negative" }, new[] { "ascus", "ASC-US" }, new[] { "asch", "ASC-H" }, new[] { "lsil", "LSIL" },
            new[] { "hsil", "HSIL" }, new[] { "hpv", "HPV" }, new[] { "cancer", "Cancer" }, new[] { "unsat", "Unsatisfactory" }, new[] { "other", "Other" },
        };

        // Management plan rows: the check box names (intra-anal and perianal where there are two) and the text.
        private static readonly string[][] ManagementPlan =
        {
            new[] { "cbmpnoadd", "", "No additional treatment" },
            new[] { "cbmpr6mhra", "", "Return for next 6 month visit" },
            new[] { "cbmpr3mhra", "", "Return in 3 months for HRA" },
            new[] { "cbmprdhrr", "", "Return to discuss HRA results" },
            new[] { "cbmpsusci", "cbmpsuscp", "Suspicious of cancer, referred for adjudication" },
            new[] { "cbmp48irci", "cbmp48ircp", "Return in 4-8 weeks for office ablation with IRC" },
            new[] { "cbmp48hei", "cbmp48hep", "Return in 4-8 weeks for hyfrecation/electrocautery" },
            new[] { "cbmporai", "cbmporap", "Referral for Operating Room Ablation (Treatment Under Anesthesia)" },
            new[] { "cbmp48afui", "cbmp48afup", "Return 4-8 weeks for ablation follow-up" },
            new[] { "cbmp85fui", "cbmp85fup", "Return in 8 weeks for follow-up on topical therapy with 5FU" },
            new[] { "cbmp8im5i", "cbmp8im5p", "Return in 8 weeks for follow-up on topical therapy with imiquimod 5%" },
        };

        /// <summary>One input per CytologyFields property, named as the property.</summary>
        private void buildCytologyTab(TabPage page)
        {
            // Each group box returns the top of the next one: 6 gives 88, and 88 gives 170 for the
            // plan.
            int top = 6;
            top = addResults(page, "Cytology Results", "cbcr", "txtcrother", top, "cancer");
            // "cancr" makes the check box name cbacrcancr, the name of the CytologyFields
            // property.
            top = addResults(page, "Additional Cytology Results", "cbacr", "txtacrothr", top, "cancr");

            var plan = new GroupBox { Text = "Management Plan", Left = 6, Top = top, Width = 640 };
            int y = 20;
            foreach (string[] row in ManagementPlan)
            {
                plan.Controls.Add(new Label { Text = row[2], Left = 8, Top = y + 2, Width = 430 });
                // A row with a second name gets an intra-anal and a perianal box. A single row
                // gets one unlabelled box 20 wide.
                bool pair = row[1] != "";
                addInput(plan, new CheckBox { Name = row[0], Text = pair ? "Intra-anal" : "", Left = 444, Top = y, Width = pair ? 86 : 20 });
                if (pair) addInput(plan, new CheckBox { Name = row[1], Text = "Perianal", Left = 534, Top = y, Width = 86 });
                y += 24;
            }
            plan.Controls.Add(new Label { Text = "Additional Clinical Management Comments", Left = 8, Top = y + 4, AutoSize = true });
            addInput(plan, new TextBox { Name = "txtmpcom", Multiline = true, Left = 8, Top = y + 22, Width = 620, Height = 60 });
            // For the 11 plan rows, y ends at 20 + 11 × 24 = 284. The comment box then ends at 284
            // + 22 + 60 = 366, and the height of 376 leaves 10 below it.
            plan.Height = y + 92;
            page.Controls.Add(plan);
        }

        /// <summary>
        /// Check box i goes in column i % 5 and row i / 5. "Other" (i = 8) lands at Left 383 and
        /// Top 44, with its text box at 508 right beside it.
        /// </summary>
        private int addResults(TabPage page, string title, string prefix, string otherText, int top, string cancer)
        {
            var box = new GroupBox { Text = title, Left = 6, Top = top, Width = 640, Height = 74 };
            for (int i = 0; i < CytologyResults.Length; i++)
            {
                // Only the "cancer" entry is renamed, so the prefix and the suffix together give
                // the exact property name.
                string key = CytologyResults[i][0] == "cancer" ? cancer : CytologyResults[i][0];
                addInput(box, new CheckBox { Name = prefix + key, Text = CytologyResults[i][1], Left = 8 + (i % 5) * 125, Top = 20 + (i / 5) * 24, Width = 120 });
            }
            addInput(box, new TextBox { Name = otherText, Left = 508, Top = 44, Width = 124 });
            page.Controls.Add(box);
            return top + box.Height + 8;
        }

        private void addInput(Control parent, Control input)
        {
            parent.Controls.Add(input);
            // A repeated name would replace the earlier entry while both inputs stay on the page.
            cytologyInputs[input.Name] = input;
        }

        /// <summary>The tab 1 entries; never null.</summary>
        public CytologyFields getCytologyFields()
        {
            // Every property needs an input. A bool property must map to a CheckBox or the cast
            // throws, and a string property takes the input's Text.
            var fields = new CytologyFields();
            foreach (PropertyInfo p in typeof(CytologyFields).GetProperties())
            {
                Control c = cytologyInputs[p.Name];
                p.SetValue(fields, p.PropertyType == typeof(bool) ? (object)((CheckBox)c).Checked : c.Text, null);
            }
            return fields;
        }

        public void setCytologyFields(CytologyFields fields)
        {
            foreach (PropertyInfo p in typeof(CytologyFields).GetProperties())
            {
                Control c = cytologyInputs[p.Name];
                object value = p.GetValue(fields, null);
                // fields must not be null, since GetValue needs an instance. A check box is ticked
                // only by a true bool, and Convert.ToString turns a null text into "".
                if (c is CheckBox) ((CheckBox)c).Checked = value is bool && (bool)value;
                else c.Text = Convert.ToString(value);
            }
        }

        #endregion
    }
}
