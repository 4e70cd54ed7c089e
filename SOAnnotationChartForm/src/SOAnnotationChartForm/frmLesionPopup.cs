/*
 * A dialog that edits the descriptors of one lesion marker on an SOAnnotationChart. The
 * constructor saves the marker's original descriptor string, additional text and name/value list,
 * fills the controls from them, and then hooks change handlers. After that, every edit rebuilds a
 * read-only RTF preview from a throwaway marker copy. OK and Add Biopsy write the edited values
 * back into the marker through Complete. Cancel, and closing with the window's X, put the saved
 * originals back instead, because ClosingFromX stays true until a button handler clears it.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;

namespace SOAnnotationChartForm
{
    public partial class frmLesionPopup : Form
    {
        /// <summary>
        /// Comma-separated texts of the checked checkboxes, in the order they were ticked, seeded
        /// with the marker's original descriptor string. It is what Complete stores as the
        /// descriptors.
        /// </summary>
        private string _chkSummary="";
        SOAnnotationChart _ann = null;
        private bool isHideInTreatmentArm = false;
        private bool _showIndexLesion = false;
        private bool _showInTreatmentArm = false;

        public void setVisibles(bool showIndexLesion, bool showInTreatmentArm)
        {
            _showIndexLesion = showIndexLesion;
            _showInTreatmentArm = showInTreatmentArm;

            groupBox1.Visible = showIndexLesion;
            grpInTreatmentArm.Visible = showInTreatmentArm;

            // The lowest visible header box is the anchor: the treatment box if shown, else the
            // index lesion box, else the lesion ID box.
            GroupBox topBox = showInTreatmentArm ? grpInTreatmentArm : showIndexLesion ? groupBox1 : groupBox8;

            // With the index box hidden, the treatment box is pulled up under the lesion ID box so
            // no gap is left where the index box was.
            if (showInTreatmentArm && !showIndexLesion)
            {
                grpInTreatmentArm.Top = groupBox8.Bottom + 6;
            }

            // Restacks everything below the anchor with 6-pixel gaps. With both boxes shown, the
            // treatment box's bottom 213 puts the octant and position boxes at 219, matching the
            // designer layout; with neither shown, they move up to 52 + 6 = 58.
            grpOctant.Top = grpPosition.Top = topBox.Bottom + 6;
            grpClinicalImpressions.Top = grpOctant.Bottom + 6;
            eGrpExtraCharacteristicts.Top = grpClinicalImpressions.Bottom + 6;
            grpAddtnl.Top = eGrpExtraCharacteristicts.Bottom + 6;
            grpSummary.Top = grpAddtnl.Bottom + 6;
        }

        private bool ClosingFromX = true;

        public frmLesionPopup(SOAnnotationChart.MarkerAnnotation a, SOAnnotationChart ann)
        {
            InitializeComponent();

            // Runs the expand handler once, right after InitializeComponent, so the groups below
            // the expandable box start out placed under its current size.
            attachToExpandableGroupboxForSizing();

            this.buildRBControls();
            // _ann must be set before initChangesAndLoadProperties, because loading values fires
            // handlers that call createSummary, and createSummary reads _ann's annotation list.
            this._ann = ann;

            this.MarkerAnnotation = a ;
            this._chkSummary = this._OrigDescriptor = a.Descriptors.Descriptors;
            this._OrigAdditionalDescriptor = a.Descriptors.Additional;
            // Keeps the marker's own list object. Cancel hands it back unchanged, while Complete
            // replaces it with a new list.
            this._OrigNVPairList = a.nvPairList;
            this.mtxttrdate.ResetText();
            initChangesAndLoadProperties();
            this.FormClosed += new FormClosedEventHandler(frmLesionPopup_FormClosed);
            this.btnOKTop.Click += new EventHandler(btnOK_Click);
            this.btnCancelTop.Click += new EventHandler(btnCancel_Click);
            this.btnAddBiopsyTop.Click += new EventHandler(btnAddBiopsy_Click);
            this.initDropDowns();
        }

        private void initDropDowns()
        {
            // Splitting on each newline character separately means a value like "A\r\nB" gives
            // "A", "", "B". Every piece, empty ones included, becomes a combo item.
            string[] treatmentResults = 
                  ((string)_ann.g_ManagerApplication.lookups
                        .getValuesList("ASLesionPopup.TreatmentResults", "", false))
                        .Split(Environment.NewLine.ToCharArray());

            foreach (string s in treatmentResults)
            {
                comboBox1.Items.Add(s);
            }
        }

        private void comboBox1_KeyUp(object sender, KeyEventArgs e)
        {
            // F2 opens the lookup picker. A non-empty pick replaces the combo text, which fires
            // TextChanged and refreshes the summary.
            if (e.KeyCode == Keys.F2)
            {
                ComboBox cb = (ComboBox)sender;
                string userSelection = (string)_ann.g_ManagerApplication.lookups.
                                            UserSelect(   "ASLesionPopup.TreatmentResults", 
                                                           "", "", false, "Treatment Results:");
                if (!string.IsNullOrEmpty(userSelection))
                {
                    cb.Text = userSelection;
                }

                // Re-reads the lookup list after the picker closes and replaces all items with it.
                string[] treatmentResults =
                    ((string)_ann.g_ManagerApplication.lookups
                        .getValuesList("ASLesionPopup.TreatmentResults", "", false))
                        .Split(Environment.NewLine.ToCharArray());

                comboBox1.Items.Clear();

                foreach (string s in treatmentResults)
                {
                    comboBox1.Items.Add(s);
                }
            }
        }

        private void attachToExpandableGroupboxForSizing()
        {
            eGrpExtraCharacteristicts.Expand += new EventHandler(eGrpExtraCharacteristicts_Expand);
            eGrpExtraCharacteristicts_Expand(new object(), new EventArgs());
        }

        /// <summary>
        /// Also called directly with a dummy sender, which it ignores. It restacks the two bottom
        /// groups under the expandable box's new bottom edge and matches its width to the lesion ID
        /// box.
        /// </summary>
        void eGrpExtraCharacteristicts_Expand(object sender, EventArgs e)
        {
            grpAddtnl.Top = eGrpExtraCharacteristicts.Bottom + 6;
            grpSummary.Top = grpAddtnl.Bottom + 6;
            eGrpExtraCharacteristicts.Width = groupBox8.Width;
        }

        public void setReadOnlyLesionID()
        {
            txtMarkerLabel.ReadOnly = true;
        }

        private void buildRBControls()
        {
        }

        /// <summary>
        /// Hides both the treatment box and the index lesion box and shifts every lower group up by
        /// their combined height. From the designer layout, that is 104 + 45 = 149, moving the
        /// octant box from 219 to 70.
        /// </summary>
        public void hideInTreatmentArm()
        {
            this.isHideInTreatmentArm = true;
            int topCompressAmt = grpInTreatmentArm.Height;
            grpInTreatmentArm.Visible = false;

            topCompressAmt = groupBox1.Height + topCompressAmt; groupBox1.Visible = false;

            grpOctant.Top           = grpOctant.Top       - topCompressAmt;
            grpPosition.Top         = grpPosition.Top     - topCompressAmt;
            grpClinicalImpressions.Top = grpClinicalImpressions.Top - topCompressAmt;
            eGrpExtraCharacteristicts.Top = eGrpExtraCharacteristicts.Top - topCompressAmt;
            grpAddtnl.Top           = grpAddtnl.Top       - topCompressAmt;
            grpSummary.Top          = grpSummary.Top      - topCompressAmt;
            this.createSummary();
        }
        
        private void initChangesAndLoadProperties()
        {
            // These two handlers are hooked before the saved values are loaded, so loading a date
            // or result already triggers a summary rebuild. The text handlers further down are
            // hooked only after loading.
            this.mtxttrdate.TextChanged += new EventHandler(mtxttrdate_TextChanged);
            this.comboBox1.TextChanged += new EventHandler(comboBox1_TextChanged);
            this.txtMarkerLabel.Text = this.MarkerAnnotation.Annotation.Text;
            this.txtAdditional.Text = this._OrigAdditionalDescriptor;
            foreach (SOAnnotationChart.SummaryNameValuePair nv in _OrigNVPairList)
            {
                
                if (nv.controlName == "txtIndexLesionNumber")
                {
                    txtIndexLesionNumber.Text = nv.value;
                }

                // Both radio entries carry the same text (see getNVPairList), so either one fills
                // the note box.
                if (nv.controlName == "rbTreatmentArmTreatedYes" || nv.controlName == "rbTreatmentArmTreatedNo")
                {
                    txtNotTreated.Text = nv.value;
                }

                if (nv.controlName == "txtNotTreated")
                {
                    this.txtNotTreated.Text = nv.value;
                }

                if (nv.controlName == "mtxttrdate")
                {
                    this.mtxttrdate.ResetText();
                    // Setting Checked before Text marks the date as entered when a saved date
                    // exists.
                    mtxttrdate.Checked = true;
                    this.mtxttrdate.Text = nv.value;
                }

                if (nv.controlName == "comboBox1")
                {
                    this.comboBox1.Text = nv.value;
                }
            }
            txtIndexLesionNumber.TextChanged += new EventHandler(txtIndexLesionNumber_TextChanged);
            this.txtMarkerLabel.TextChanged += new EventHandler(txtMarkerLabel_TextChanged);
            this.txtAdditional.TextChanged += new EventHandler(txtAdditional_TextChanged);
            this.txtNotTreated.TextChanged += new EventHandler(txtNotTreated_TextChanged);

            // Descriptors are matched by trimmed, case-sensitive equality with a checkbox's Text.
            // For example, "Flat, Granular" ticks Flat and Granular.
            var Descriptors = _OrigDescriptor.Split(',').ToList();
            foreach (Control c in panel1.Controls)
            {
                // Only direct children of panel1 whose exact type is GroupBox are scanned here;
                // the nested boxes inside the expandable control are handled below.
                if (c.GetType() == typeof(GroupBox))
                {
                    foreach (var child in ((GroupBox)c).Controls)
                    {
                        Control childCtrl = (Control)child;
                        var childCtrlType = childCtrl.GetType();
                        if (childCtrlType == typeof(CheckBox))
                        {
                            var cb = (CheckBox)childCtrl;
                            if (Descriptors.Any(d => d.Trim() == cb.Text))
                            {
                                // Each box is ticked before its CheckedChanged handler is
                                // attached. Otherwise loading would append its text again to
                                // _chkSummary, which already holds the original string.
                                cb.Checked = true;
                            }
                            cb.CheckedChanged += new EventHandler(frmLesionPopup_CheckedChanged);
                        }

                        if (childCtrlType == typeof(RadioButton))
                        {
                            var rb = (RadioButton)childCtrl;
                            if (MarkerAnnotation.nvPairList.Any(p => p.controlName == rb.Name && p.Checked))
                            {
                                // Checking a treatment radio here fires its designer-wired
                                // handler, which enables or disables the date and result fields
                                // before the summary handler is attached.
                                rb.Checked = true;
                            }
                            rb.CheckedChanged += new EventHandler(frmLesionPopup_CheckedChanged);
                        }
                        
                    }
                }

                if (c.GetType() == typeof(ExpandableGroupboxLibrary.ExpandableGroupboxControl))
                {
                    foreach (var child in ((ExpandableGroupboxLibrary.ExpandableGroupboxControl)c).Controls)
                    {
                        Control childCtrl = (Control)child;
                        var ctrlType = childCtrl.GetType();
                        if (ctrlType == typeof(GroupBox))
                        {
                            foreach (Control childCtrl2 in ((GroupBox)childCtrl).Controls)
                            {
                                var ctrlType2 = childCtrl2.GetType();
                                if (ctrlType2 == typeof(CheckBox))
                                {
                                    var cb = (CheckBox)childCtrl2;
                                    if (Descriptors.Any(d => d.Trim() == cb.Text))
                                    {
                                        cb.Checked = true;

                                        // A saved descriptor inside the collapsed section opens it
                                        // and reruns the layout handler so the groups below move
                                        // under the expanded box.
                                        if (!eGrpExtraCharacteristicts.Expanded)
                                        {
                                            eGrpExtraCharacteristicts.Expanded = true;
                                            eGrpExtraCharacteristicts.OnExpand();
                                            eGrpExtraCharacteristicts_Expand(new object(), new EventArgs());
                                        }
                                    }
                                    cb.CheckedChanged += new EventHandler(frmLesionPopup_CheckedChanged);
                                }

                                if (ctrlType2 == typeof(RadioButton))
                                {
                                    var rb = (RadioButton)childCtrl2;
                                    if (MarkerAnnotation.nvPairList.Any(p => p.controlName == rb.Name && p.Checked))
                                    {
                                        rb.Checked = true;

                                        if (!eGrpExtraCharacteristicts.Expanded)
                                        {
                                            eGrpExtraCharacteristicts.Expanded = true;
                                            eGrpExtraCharacteristicts.OnExpand();
                                        }
                                    }
                                    rb.CheckedChanged += new EventHandler(frmLesionPopup_CheckedChanged);
                                }
                            }
                        }
                    }
                }
            }
            createSummary();
        }

        void comboBox1_TextChanged(object sender, EventArgs e)
        {
            createSummary();
        }

        void mtxttrdate_TextChanged(object sender, EventArgs e)
        {
            createSummary();
        }

        void txtIndexLesionNumber_TextChanged(object sender, EventArgs e)
        {
            createSummary();
        }

        void txtNotTreated_TextChanged(object sender, EventArgs e)
        {
            createSummary();
        }

        void txtMarkerLabel_TextChanged(object sender, EventArgs e)
        {
            MarkerAnnotation.Annotation.ResizeToContent(); 
            createSummary();

        }

        void txtAdditional_TextChanged(object sender, EventArgs e)
        {
            createSummary();
        }

        void frmLesionPopup_CheckedChanged(object sender, EventArgs e)
        {
            if (sender.GetType() == typeof(CheckBox))
            {
                CheckBox c = (CheckBox)sender;
                if (c.Checked)
                {
                    // Appends ", " plus the text, or just the text when the summary is empty.
                    _chkSummary = (!string.IsNullOrEmpty(_chkSummary)) ? _chkSummary = _chkSummary + ", " + c.Text : _chkSummary = _chkSummary + c.Text; 
                }   else
                {
                    var chkSummarys = _chkSummary.Split(',').ToList();
                    // First needs an entry whose trimmed text equals the checkbox text; with no
                    // such entry it throws.
                    chkSummarys.Remove(chkSummarys.First(d => d.Trim() == c.Text));
                    _chkSummary = "";
                    // Rebuilding puts ", " before every entry, so the leading separator is
                    // stripped below. For example, unticking Raised in "Flat, Raised, Granular"
                    // leaves ", Flat, Granular", which becomes "Flat, Granular". Removing the last
                    // entry leaves "".
                    foreach (string cs in chkSummarys)
                    {
                        _chkSummary = _chkSummary + ", " + cs.Trim();
                    }
                    if (_chkSummary.StartsWith(", "))
                    {
                        _chkSummary = _chkSummary.Substring(0, 2).Replace(", ", "") + _chkSummary.Substring(2, _chkSummary.Length - 2);
                    }
                }
            }
            // Radio changes skip the string update and only refresh the preview.
            createSummary();
        }

        /// <summary>
        /// Always five entries in a fixed order, keyed by controlName, which
        /// initChangesAndLoadProperties uses to reload them. The two treated entries share the note
        /// text and differ only in Checked. Date and result are Checked only when Yes is selected.
        /// </summary>
        private List<SOAnnotationChart.SummaryNameValuePair> getNVPairList()
        {
            return new List<SOAnnotationChart.SummaryNameValuePair>() { 
                new SOAnnotationChart.SummaryNameValuePair()
                {
                    name = "Index Lesion #: ",
                    value = txtIndexLesionNumber.Text,
                    Checked = !string.IsNullOrEmpty(txtIndexLesionNumber.Text),
                    controlName = "txtIndexLesionNumber",
                    display = !string.IsNullOrEmpty(txtIndexLesionNumber.Text),
                },

                new SOAnnotationChart.SummaryNameValuePair()
                {
                    name = "Treated: ",
                    value = txtNotTreated.Text,
                    Checked = rbTreatmentArmTreatedYes.Checked,
                    controlName = "rbTreatmentArmTreatedYes",
                    display = true,
                },

                new SOAnnotationChart.SummaryNameValuePair()
                {
                    name = "Not Treated: ",
                    value = txtNotTreated.Text,
                    Checked = rbTreatmentArmTreatedNo.Checked,
                    controlName = "rbTreatmentArmTreatedNo",
                    display = true,
                },

                new SOAnnotationChart.SummaryNameValuePair()
                {
                    name = "Treatment Date: ",
                    value = mtxttrdate.Checked ? mtxttrdate.Value.ToShortDateString() : "",
                    Checked = rbTreatmentArmTreatedYes.Checked,
                    controlName = "mtxttrdate",
                    display = true,
                },

                new SOAnnotationChart.SummaryNameValuePair()
                {
                    name = "Treatment Result: ",
                    value = comboBox1.Text,
                    Checked = rbTreatmentArmTreatedYes.Checked,
                    controlName = "comboBox1",
                    display = true,
                }
            };
        }

        private void createSummary()
        {
            // Formats a fresh marker built from the current control values, so the preview never
            // changes the real marker before OK.
            SOAnnotationChart.MarkerAnnotation macopy = new SOAnnotationChart.MarkerAnnotation()
            {
                Annotation = new CalloutAnnotation(),
                Descriptors = new SOAnnotationChart.MarkerDescriptors(),
            };

            macopy.Annotation.Text = txtMarkerLabel.Text;
            macopy.Descriptors.Descriptors = _chkSummary;
            macopy.Descriptors.Additional = txtAdditional.Text;
            macopy.nvPairList = getNVPairList();

            macopy.Annotation.Tag = "Lesion";
            macopy.Annotation.ToolTip = "Popup";

            // Formats the copy along with the chart's current annotation list and shows the result
            // as RTF.
            txtSummary.Rtf =
                SOAnnotationChart.getMarkerDescriptors(
                    new List<SOAnnotationChart.MarkerAnnotation>() { macopy }, _ann.getAnnotationList());
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            // Cleared first so the FormClosed handler does not run this cancel path a second time.
            ClosingFromX = false;
            MarkerAnnotation.Annotation.ResizeToContent();
            // Puts back the values saved in the constructor.
            MarkerAnnotation.Descriptors.Descriptors = _OrigDescriptor;
            MarkerAnnotation.Descriptors.Additional = _OrigAdditionalDescriptor;
            MarkerAnnotation.nvPairList = _OrigNVPairList;

            this.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this._ann.AutoRevertStateFix();
            this._ann.nullifyLastMA();
            this._ann.setCurrentAnnotationType(_ann, SOAnnotationChart.AnnotationType.None);
            this._ann.setCurrentAnnotationType(this, SOAnnotationChart.AnnotationType.Lesion);
            this._ann.setCurrentAnnotationType(this, SOAnnotationChart.AnnotationType.None);
            this.Close();
        }

        private void btnOK_Click(object sender, EventArgs e)
        {
            ClosingFromX = false;
            this._ann.AutoRevertStateFix();
            this._ann.nullifyLastMA();
            this._ann.setCurrentAnnotationType(_ann, SOAnnotationChart.AnnotationType.None);
            this._ann.setCurrentAnnotationType(this, SOAnnotationChart.AnnotationType.Lesion);
            this._ann.setCurrentAnnotationType(this, SOAnnotationChart.AnnotationType.None);

            this.Complete();
        }

        private void Complete()
        {
            // Copies the label, descriptor string, additional text and a freshly built name/value
            // list into the real marker. Both OK and Add Biopsy end here with DialogResult.OK.
            MarkerAnnotation.Annotation.Text = this.txtMarkerLabel.Text; MarkerAnnotation.Annotation.ResizeToContent();
            MarkerAnnotation.Descriptors.Descriptors = _chkSummary; MarkerAnnotation.Descriptors.Additional = txtAdditional.Text;
            MarkerAnnotation.nvPairList = this.getNVPairList();
            
            this.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.Close();
        }

        private void btnAddBiopsy_Click(object sender, EventArgs e)
        {
            ClosingFromX = false;
            // Unlike OK, this uses AutoRevertStateOff and does not call nullifyLastMA, and it
            // leaves the chart set to the Biopsy annotation type before the form closes.
            this._ann.AutoRevertStateOff();
            this._ann.setCurrentAnnotationType(_ann, SOAnnotationChart.AnnotationType.None);
            this._ann.setCurrentAnnotationType(_ann, SOAnnotationChart.AnnotationType.Rectangle);
            this._ann.setCurrentAnnotationType(_ann, SOAnnotationChart.AnnotationType.None);
            this._ann.setCurrentAnnotationType(this, SOAnnotationChart.AnnotationType.Biopsy);
            this.Complete();
        }
        
        void frmLesionPopup_FormClosed(object sender, FormClosedEventArgs e)
        {
            // Still true only when no button handler ran, such as when the window's X was used;
            // that close is then treated as Cancel.
            if (ClosingFromX)
            {
                this.btnCancel_Click(sender, e);
            }
        }

        private void panel1_Paint(object sender, PaintEventArgs e)
        {

        }

        private void panel1_Resize(object sender, EventArgs e)
        {

        }

        private void frmLesionPopup_Resize(object sender, EventArgs e)
        {
            // Keeps panel1 filling the form below the button row. For example, a form height of
            // 656 with panel1 at top 41 gives 656 - 81 = 575.
            panel1.Height = this.Height - (panel1.Top + 40);
            panel1.Width = this.Width - 30;
        }

        private void frmLesionPopup_Load(object sender, EventArgs e)
        {
            // Repeats the width match at load, once the form is laid out.
            eGrpExtraCharacteristicts.Width = groupBox8.Width;
        }

        private void rbTreatmentArmTreatedYes_CheckedChanged(object sender, EventArgs e)
        {
            // Date and result can be edited only while Yes is selected; the No handler below
            // applies the opposite rule.
            mtxttrdate.Enabled = rbTreatmentArmTreatedYes.Checked;
            comboBox1.Enabled = rbTreatmentArmTreatedYes.Checked;
        }

        private void rbTreatmentArmTreatedNo_CheckedChanged(object sender, EventArgs e)
        {
            mtxttrdate.Enabled = !rbTreatmentArmTreatedNo.Checked;
            comboBox1.Enabled =  !rbTreatmentArmTreatedNo.Checked;
        }
    }
}
