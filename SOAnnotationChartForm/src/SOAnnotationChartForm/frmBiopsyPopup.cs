/*
 * Edits one biopsy annotation in a modal form and shows a live rich-text preview of how it will be
 * summarized. The constructor first captures the annotation's descriptor text, additional text and
 * name/value list. initChangesAndLoadProperties then fills the controls from those values, from
 * the lesion marker and from the annotation text, and wires handlers so every edit calls
 * createSummary. The comma list of checked histology items lives in _chkSummary. The checkbox
 * handler keeps it up to date, and both the preview and the OK handler read it. On OK the
 * annotation gets its text, Tag, descriptors and a new name/value list, and matching lesion
 * markers get the typed index lesion number.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;
using ExpandableGroupboxControl;

namespace SOAnnotationChartForm
{
    /// <summary>
    /// Dialog for editing one biopsy marker. The passed BiopsyAnnotation is changed in place on OK
    /// and restored on Cancel. The matching lesion marker's index lesion number is also written on
    /// OK.
    /// </summary>
    public class frmBiopsyPopup : Form
    {

        #region Private Members

        private bool _isNewDoc;
        private Button btnOKTop;
        private Button btnCancelTop;
        private Panel panel1;
        private GroupBox groupBox10;
        private RichTextBox txtSummary;
        private GroupBox groupBox9;
        private RichTextBox txtAdditional;
        private GroupBox grpOctant;
        private CheckBox checkBox9;
        private CheckBox checkBox3;
        private CheckBox checkBox2;
        private CheckBox checkBox5;
        private CheckBox checkBox6;
        private CheckBox checkBox7;
        private CheckBox checkBox8;
        private GroupBox groupBox1;
        private TextBox txtBiopsyID;
        private GroupBox groupBox8;
        private TextBox txtLesionID;
        internal GroupBox groupBox2;
        private TextBox txtIndexLesionNumber;
        internal GroupBox groupBox3;
        private ComboBox comboBox1;
        internal DateTimePicker dateTimePicker1;
        private Label label1;
        /// <summary>
        /// The three _Orig fields are captured once in the constructor. Cancel puts them back, and
        /// _OrigDescriptor also decides which histology boxes start checked.
        /// </summary>
        private String _OrigDescriptor = "";
        private String _OrigAdditionalDescriptor = "";
        /// <summary>
        /// Holds the same list object as the annotation's nvPairList, because List is a reference
        /// type. The load loop reads from it, and the OK handler replaces the annotation's
        /// reference rather than editing this list.
        /// </summary>
        private List<SOAnnotationChart.SummaryNameValuePair> _OrigNVPairList = null;
        /// <summary>
        /// Supplies the lookups, the lesion marker and the annotation list. The constructor must
        /// set it before initChangesAndLoadProperties and initDropDowns, since both call into it.
        /// </summary>
        private SOAnnotationChart _ann = null;
        private GroupBox groupBox4;
        private ComboBox ddlOctant;
        private GroupBox groupBox5;
        private ComboBox ddlLocation;
        /// <summary>
        /// Running comma list of checked histology texts, such as "Benign, Cancer". It becomes
        /// Descriptors on OK and feeds every preview.
        /// </summary>
        private string _chkSummary = "";
        #endregion
        #region Public Members

        /// <summary>
        /// The caller reads this after the dialog closes with DialogResult.OK.
        /// </summary>
        public SOAnnotationChart.BiopsyAnnotation BiopsyAnnotation = null;

        public bool isNewDoc
        {
            get {
                return _isNewDoc;
            }
            set
            {
                _isNewDoc = value;
                if (_isNewDoc)
                {

                }
            }
        }
        #endregion

        #region Constructors

        /// <summary>
        /// The constructor reads a.Descriptors and a.nvPairList, and the load loop enumerates that
        /// list. A null Descriptors or a null list therefore throws here. ann must also be
        /// non-null, because loading and the dropdown fill both call into it.
        /// </summary>
        public frmBiopsyPopup(SOAnnotationChart.BiopsyAnnotation a, SOAnnotationChart ann)
        {
            InitializeComponent();
            buildRBControls();
            _ann = ann;
            this.BiopsyAnnotation = a;
            // _chkSummary starts as the saved comma list of histology checkbox texts. The checkbox
            // handler then edits it item by item, so it must start in the same "a, b" form.
            _chkSummary = _OrigDescriptor = a.Descriptors.Descriptors;
            _OrigAdditionalDescriptor = a.Descriptors.Additional;
            _OrigNVPairList = a.nvPairList;
            // The picker is reset before any TextChanged handler is wired, so this reset does not
            // trigger a preview build.
            dateTimePicker1.ResetText();
            DateTimePickerControlFix.dateTimePickerFix(this, dateTimePicker1, System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern);
            initChangesAndLoadProperties();
            // OK and Cancel are wired here rather than in InitializeComponent, which only lays the
            // buttons out.
            btnOKTop.Click += new EventHandler(btnOK_Click);
            btnCancelTop.Click += new EventHandler(btnCancel_Click);

            // Fills the Sent To list after the stored values are loaded into the controls.
            initDropDowns();

        }

        private void initDropDowns() {

            // The lookup returns one string. Where NewLine is CR LF, splitting on each character
            // turns "A\r\nB" into "A", "" and "B", and each piece, including the blank one, is
            // added as an item.
            string comboBox1Items = _ann.g_ManagerApplication.lookups.getValuesList("ASBiopsyPopup.SentTo", "", false);
            // The list is split on either newline character.
            string[] comboBox1Lines = comboBox1Items.Split(Environment.NewLine.ToCharArray());
            foreach (var line in comboBox1Lines)
                comboBox1.Items.Add(line);

        }
        #endregion

        #region Event Handlers
        /// <summary>
        /// Only F2 is handled. Any other key leaves the list and text as they are.
        /// </summary>
        private void comboBox1_KeyUp(object sender, KeyEventArgs e)
        {    //if user hits F2 on the combobox - call regular lookup
            if (e.KeyCode == Keys.F2)
            {
                ComboBox cb = (ComboBox)sender;
                // F2 opens the full lookup picker for "Sent To". A blank return keeps the current
                // text.
                string userSelection = _ann.g_ManagerApplication.lookups.UserSelect("ASBiopsyPopup.SentTo", "", "", false, "Sent To:");
                if (!String.IsNullOrEmpty(userSelection))
                {
                    // Setting Text fires comboBox1_TextChanged, so the preview picks up the chosen
                    // value at once.
                    cb.Text = userSelection;
                }
                //fill in combo items with lookups added
                string comboBox1Items = _ann.g_ManagerApplication.lookups.getValuesList("ASBiopsyPopup.SentTo", "", false);
                string[] comboBox1Lines = comboBox1Items.Split(Environment.NewLine.ToCharArray());
                // The list is cleared before the refill, so reloading after each F2 does not pile
                // up duplicate entries.
                comboBox1.Items.Clear();
                foreach (var line in comboBox1Lines)
                    comboBox1.Items.Add(line);
            }


        }
        #endregion

        #region Implementation

        private void buildRBControls()
        {
        }



        /// <summary>
        /// Meant to be called after construction. Once these fields are read-only, OK writes back
        /// the lesion and biopsy IDs exactly as they were loaded.
        /// </summary>
        public void setReadOnlyLesionIDandBiopsyID()
        {
            txtLesionID.ReadOnly = true;
            txtBiopsyID.ReadOnly = true;
        }


        /// <summary>
        /// Loads in a fixed order: the stored name/value pairs first, then the lesion ID and index
        /// number, then the biopsy ID and additional text, then the histology boxes. A single
        /// preview build runs at the end.
        /// </summary>
        private void initChangesAndLoadProperties()
        {
            #region Init Event Change Handlers
            // These handlers are wired before loading, so each loaded value also refreshes the
            // summary. The final createSummary call below covers the other fields.
            dateTimePicker1.TextChanged += new EventHandler(dateTimePicker1_TextChanged);
            comboBox1.TextChanged += new EventHandler(comboBox1_TextChanged);
            ddlOctant.TextChanged += new EventHandler(ddlOctant_TextChanged);
            ddlLocation.TextChanged += new EventHandler(ddlLocation_TextChanged);
            #endregion

            #region Load Properties
            
            // NV Pair for in-lesion properties
            foreach (SOAnnotationChart.SummaryNameValuePair p in _OrigNVPairList)
            {
                // Checked is set before Text, so a stored date shows as entered and getNVPairList
                // later writes it out instead of "".
                if (p.controlName == dateTimePicker1.Name)
                {
                    dateTimePicker1.ResetText();
                    dateTimePicker1.Checked = true;
                    dateTimePicker1.Text = p.value;
                }
                if (p.controlName == comboBox1.Name)
                {
                    comboBox1.Text = p.value;
                }
                if (p.controlName == ddlOctant.Name)
                {
                    ddlOctant.Text = p.value;
                }
                if (p.controlName == ddlLocation.Name)
                {
                    ddlLocation.Text = p.value;
                }
            }

            // Populate from lesion iteself, if it exists
            SOAnnotationChart.MarkerAnnotation m = _ann.getLatMarkerAnnotation();
            // Prefers the lesion returned by getLatMarkerAnnotation. Otherwise the lesion ID is
            // taken from the biopsy's Tag and looked up by marker text.
            if (m != null)
            {
                txtLesionID.Text = m.Annotation.Text;
                foreach (SOAnnotationChart.SummaryNameValuePair p in m.nvPairList)
                {
                    switch (p.controlName)
                    {
                        case "txtIndexLesionNumber":
                            txtIndexLesionNumber.Text = p.value;
                            break;
                    }
                }
            }
            else
            {
                // A null Tag gives an empty lesion ID. The search below then only matches markers
                // whose text is also empty.
                txtLesionID.Text = (BiopsyAnnotation.Annotation.Tag == null) ? "" : BiopsyAnnotation.Annotation.Tag.ToString();
                SOAnnotationChart.AnnotationList a = _ann.getAnnotationList();
                foreach (SOAnnotationChart.AnnotationList.MarkerAnnotationData lesion in a.MarkerAnnotations)
                {
                    // Every marker whose text equals the lesion ID is read, so with duplicate IDs
                    // the last match's index number wins.
                    if (lesion.Text == txtLesionID.Text)
                    {
                        foreach (SOAnnotationChart.SummaryNameValuePair p in lesion.MarkerAnnotation.nvPairList)
                        {
                            switch (p.controlName)
                                        {
                                            case "txtIndexLesionNumber":
                                                txtIndexLesionNumber.Text = p.value;
                                                break;
                                        }
                        }
                    }
                    
                }

            }


            // TrimStart removes every leading 'X', and the save path adds exactly one back. For
            // example "X12" shows as "12" and saves as "X12". "XX5" shows as "5" and saves as
            // "X5".
            txtBiopsyID.Text = BiopsyAnnotation.Annotation.Text.TrimStart('X');
            // The additional text is loaded before its TextChanged handler is attached, so loading
            // it does not rebuild the preview.
            txtAdditional.Text = _OrigAdditionalDescriptor;

            #endregion

            #region Init Event Change Handlers
            // These are wired after their text is loaded. The single createSummary call at the end
            // produces the initial preview.
            txtLesionID.TextChanged += new EventHandler(txtLesionID_TextChanged);
            txtAdditional.TextChanged += new EventHandler(txtAdditional_TextChanged);
            txtBiopsyID.TextChanged += new EventHandler(txtBiopsyID_TextChanged);
            // Splitting on ',' keeps the spaces after commas, so "Benign, Cancer" gives "Benign"
            // and " Cancer", which is why the match below trims. An empty descriptor gives one
            // empty item, which matches no checkbox text.
            List<String> items = _OrigDescriptor.Split(',').ToList();
            // Only GroupBoxes placed directly on panel1 are searched, and the type test is exact.
            // The histology checkboxes sit in grpOctant, one of those boxes.
            foreach (Control c in panel1.Controls)
            {
                if (c.GetType() == typeof(GroupBox))
                {
                    foreach (Control o in ((GroupBox)c).Controls)
                    {
                        Type t = o.GetType();
                        if (t == typeof(CheckBox))    // set controls are checked on initial dialog display
                        {
                            CheckBox cb = (CheckBox)o;
                            // Matching is by exact, trimmed checkbox text, so renaming a checkbox
                            // label stops saved findings from being re-checked.
                            if (items.Any(d => d.Trim() == cb.Text))
                            {
                                cb.Checked = true;
                            }
                             // The handler is attached only after the initial Checked value is
                             // set. Attaching it earlier would append already-saved items to
                             // _chkSummary a second time.
                             cb.CheckedChanged += new EventHandler(frmBiopsyPopup_CheckedChanged);
                        }
                        if (t == typeof(RadioButton))
                        {
                            RadioButton rb = (RadioButton)o;
                            // Radio state is restored from the nvPair flags rather than the
                            // descriptor text.
                            if (BiopsyAnnotation.nvPairList.Any(p => p.controlName == rb.Name && p.Checked))
                            {
                                rb.Checked = true;
                            }
                            rb.CheckedChanged += new EventHandler(frmBiopsyPopup_CheckedChanged);
                        }
                    }
                }
            }
            #endregion

            // Builds the first preview once all fields are loaded and all handlers are attached.
            createSummary();
        }

        /// <summary>
        /// Each TextChanged handler only rebuilds the preview. None of them writes to
        /// BiopsyAnnotation, which changes only in btnOK_Click.
        /// </summary>
        private void ddlLocation_TextChanged(object sender, EventArgs e)
        {
            createSummary();
        }

        private void ddlOctant_TextChanged(object sender, EventArgs e)
        {
            createSummary();
        }

        void comboBox1_TextChanged(object sender, EventArgs e)
        {
            createSummary();
        }

        void dateTimePicker1_TextChanged(object sender, EventArgs e)
        {
            createSummary();
        }

        private void txtBiopsyID_TextChanged(object sender, EventArgs e)
        {
            createSummary();
        }

        private void txtLesionID_TextChanged(object sender, EventArgs e)
        {
            createSummary();
        }

        private void txtAdditional_TextChanged(object sender, EventArgs e)
        {
            createSummary();
        }



        /// <summary>
        /// Shared by checkboxes and radio buttons. Only checkboxes edit _chkSummary, and a radio
        /// change just refreshes the preview.
        /// </summary>
        private void frmBiopsyPopup_CheckedChanged(object sender, EventArgs e)
        {
            if (sender.GetType() == typeof(CheckBox))
            {
                CheckBox c = (CheckBox)sender;
                if (c.Checked)
                {
                    // Appends with a ", " separator only when the list is non-empty. For example
                    // "Benign" plus Cancer gives "Benign, Cancer", and "" plus Cancer gives
                    // "Cancer".
                    _chkSummary = (!String.IsNullOrEmpty(_chkSummary)) ?
                                        _chkSummary = _chkSummary + ", " + c.Text :
                                            _chkSummary = _chkSummary + c.Text;
                }
                else
                {
                        // Expects the unchecked box's text to be present in _chkSummary. First()
                        // throws if no trimmed item matches, and only the first match is removed.
                        List<String> items = _chkSummary.Split(',').ToList();
                        items.Remove(items.Where(d => d.Trim() == c.Text).First());
                        _chkSummary = "";
                        // Every kept item is prefixed with ", ", so "Benign, Cancer" minus Cancer
                        // is rebuilt as ", Benign".
                        foreach(String s  in items){
                            _chkSummary = _chkSummary + ", " + s.Trim();
                        }
                    if (_chkSummary.StartsWith(", "))
                    {
                        // Strips the leading ", " left by the rebuild loop. For example ", Benign"
                        // becomes "Benign". An empty list stays "" and skips this branch.
                        _chkSummary = _chkSummary.Substring(0, 2).Replace(", ", "") + _chkSummary.Substring(2, _chkSummary.Length - 2);
                    }
                }

            }
            createSummary();
        }

        /// <summary>
        /// Builds a new four-item list on every call: Octant, Position/Location, Sent To and Result
        /// Date, in that order. Each item has Checked and display set to true even when its value
        /// is empty. The date is written in the current culture's short format only when the picker
        /// is checked, and is "" otherwise.
        /// </summary>
        private List<SOAnnotationChart.SummaryNameValuePair> getNVPairList()
        {
            return new List<SOAnnotationChart.SummaryNameValuePair>()
                  {
                      new SOAnnotationChart.SummaryNameValuePair() { name = "Octant: ", value = ddlOctant.Text, Checked = true, controlName = ddlOctant.Name, display = true },
                      new SOAnnotationChart.SummaryNameValuePair() { name = "Position/Location: ", value = ddlLocation.Text, Checked = true, controlName = ddlLocation.Name, display = true },
                      new SOAnnotationChart.SummaryNameValuePair() { name = "Sent To: ", value = comboBox1.Text, Checked = true, controlName = comboBox1.Name, display = true },
                      new SOAnnotationChart.SummaryNameValuePair() { name="Result Date: ", value = (dateTimePicker1.Checked) ? dateTimePicker1.Value.ToShortDateString() : "", Checked=true, controlName=dateTimePicker1.Name, display = true }
                      
                  };
        }

        /// <summary>
        /// Runs on every edit. It wraps the current field values in a one-item list and hands it to
        /// getBiopsyDescriptors, which returns the RTF text shown in the read-only summary box.
        /// </summary>
        private void createSummary()
        {
            // The preview is built on a throwaway annotation so editing never touches
            // BiopsyAnnotation until OK.
            SOAnnotationChart.BiopsyAnnotation b = new SOAnnotationChart.BiopsyAnnotation();
            b.Annotation = new TextAnnotation();
            b.Descriptors = new SOAnnotationChart.BiopsyDescriptors();

            b.Descriptors.Descriptors = _chkSummary;
            b.Descriptors.Additional = txtAdditional.Text;
            // The ID gets the same "X" prefix as on save, so the preview shows the label that OK
            // will store.
            b.Annotation.Text = "X" + txtBiopsyID.Text;
            b.nvPairList = getNVPairList();

            List<SOAnnotationChart.BiopsyAnnotation> l = new List<SOAnnotationChart.BiopsyAnnotation>();
            // The "Biopsy" Tag is set only on the preview copy; the saved annotation's Tag holds
            // the lesion ID instead.
            b.Annotation.Tag = "Biopsy";
            l.Add(b);
            // The Rtf property is replaced as a whole on each call rather than appended to.
            txtSummary.Rtf = SOAnnotationChart.getBiopsyDescriptors(l);
        }

        /// <summary>
        /// Only the fields the dialog overwrites on OK are put back. The Text and Tag restored here
        /// are the values captured in the constructor.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            // Only the descriptor fields and the name/value list are written here. Text and Tag
            // are left as they are.
            this.BiopsyAnnotation.Descriptors.Descriptors = _OrigDescriptor;
            this.BiopsyAnnotation.Descriptors.Additional = _OrigAdditionalDescriptor;
            this.BiopsyAnnotation.nvPairList = _OrigNVPairList;
            this.DialogResult = DialogResult.Cancel;
            this.Close();
        }

        private void btnOK_Click(object sender, EventArgs e)
        {

            // Exactly one "X" is put in front. For example, "12" is saved as "X12", and an empty
            // ID is saved as "X".
            this.BiopsyAnnotation.Annotation.Text = "X" + txtBiopsyID.Text;
            // Tag carries the lesion ID, which is how the biopsy is linked back to its lesion when
            // reopened.
            this.BiopsyAnnotation.Annotation.Tag = txtLesionID.Text; // lesion id
            this.BiopsyAnnotation.Descriptors.Descriptors = _chkSummary;
            this.BiopsyAnnotation.Descriptors.Additional = txtAdditional.Text;
            // The annotation now points at a fresh list from getNVPairList. The list captured in
            // the constructor is left as it was.
            this.BiopsyAnnotation.nvPairList = getNVPairList();

            //Find lesion
            //Set Inles properties: Index Lesion Number
            SOAnnotationChart.AnnotationList l = _ann.getAnnotationList();
            foreach (SOAnnotationChart.AnnotationList.MarkerAnnotationData m in l.MarkerAnnotations)
            {
                // The lesion is found by marker text equal to the typed lesion ID. Every matching
                // marker is updated, and none is updated if the ID has no marker.
                if (m.Text == txtLesionID.Text)
                {
                    foreach (SOAnnotationChart.SummaryNameValuePair p in m.MarkerAnnotation.nvPairList)
                    {
                        switch (p.controlName)
                        {
                            case "txtIndexLesionNumber":
                                // Only a marker that already has a txtIndexLesionNumber pair is
                                // updated. No pair is added when it is missing.
                                p.value = txtIndexLesionNumber.Text;
                                // An empty index number hides the pair and clears its Checked flag
                                // instead of removing it.
                                p.display = !String.IsNullOrEmpty(p.value);
                                p.Checked = !String.IsNullOrEmpty(p.value);
                                break;

                        }
                    }
                }

            }




            // The result is set before Close, so a caller using ShowDialog sees OK.
            this.DialogResult = DialogResult.OK;
            this.Close();
        }

        #endregion
        #region Form Events
        private void frmBiopsyPopup_Load(object sender, EventArgs e)
        {
        }

        private void panel1_Paint(object sender, PaintEventArgs e)
        {
        }

        private void panel1_Resize(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// For example, with panel1 at its designer Top of 41, the panel height becomes the form
        /// height minus 81.
        /// </summary>
        private void frmBiopsyPopup_Resize(object sender, EventArgs e)
        {
            // Keeps the scrolling panel filling the form, leaving 40px below its top offset and
            // 30px of width for borders.
            panel1.Height = this.Height - (panel1.Top + 40);
            panel1.Width = this.Width - 30;
        }
        #endregion


        private IContainer components = null;

        /// <summary>
        /// Only a non-null components container is disposed here. InitializeComponent never creates
        /// it, so disposing the child controls is left to the base Form.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Lays out the controls. The Name values set here are the keys stored in each pair's
        /// controlName, and the checkbox Text values are what gets saved in the descriptor list.
        /// Renaming either will stop saved biopsies from reloading into those controls.
        /// </summary>
        private void InitializeComponent()
        {
            this.btnOKTop = new System.Windows.Forms.Button();
            this.btnCancelTop = new System.Windows.Forms.Button();
            this.panel1 = new System.Windows.Forms.Panel();
            this.groupBox5 = new System.Windows.Forms.GroupBox();
            this.ddlLocation = new System.Windows.Forms.ComboBox();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.ddlOctant = new System.Windows.Forms.ComboBox();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.comboBox1 = new System.Windows.Forms.ComboBox();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.txtIndexLesionNumber = new System.Windows.Forms.TextBox();
            this.groupBox10 = new System.Windows.Forms.GroupBox();
            this.txtSummary = new System.Windows.Forms.RichTextBox();
            this.groupBox9 = new System.Windows.Forms.GroupBox();
            this.txtAdditional = new System.Windows.Forms.RichTextBox();
            this.grpOctant = new System.Windows.Forms.GroupBox();
            this.label1 = new System.Windows.Forms.Label();
            this.dateTimePicker1 = new System.Windows.Forms.DateTimePicker();
            this.checkBox9 = new System.Windows.Forms.CheckBox();
            this.checkBox3 = new System.Windows.Forms.CheckBox();
            this.checkBox2 = new System.Windows.Forms.CheckBox();
            this.checkBox5 = new System.Windows.Forms.CheckBox();
            this.checkBox6 = new System.Windows.Forms.CheckBox();
            this.checkBox7 = new System.Windows.Forms.CheckBox();
            this.checkBox8 = new System.Windows.Forms.CheckBox();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.txtBiopsyID = new System.Windows.Forms.TextBox();
            this.groupBox8 = new System.Windows.Forms.GroupBox();
            this.txtLesionID = new System.Windows.Forms.TextBox();
            this.panel1.SuspendLayout();
            this.groupBox5.SuspendLayout();
            this.groupBox4.SuspendLayout();
            this.groupBox3.SuspendLayout();
            this.groupBox2.SuspendLayout();
            this.groupBox10.SuspendLayout();
            this.groupBox9.SuspendLayout();
            this.grpOctant.SuspendLayout();
            this.groupBox1.SuspendLayout();
            this.groupBox8.SuspendLayout();
            this.SuspendLayout();
            // 
            // btnOKTop
            // 
            this.btnOKTop.Location = new System.Drawing.Point(244, 12);
            this.btnOKTop.Name = "btnOKTop";
            this.btnOKTop.Size = new System.Drawing.Size(75, 23);
            this.btnOKTop.TabIndex = 23;
            this.btnOKTop.Text = "OK";
            this.btnOKTop.UseVisualStyleBackColor = true;
            // 
            // btnCancelTop
            // 
            this.btnCancelTop.Location = new System.Drawing.Point(15, 12);
            this.btnCancelTop.Name = "btnCancelTop";
            this.btnCancelTop.Size = new System.Drawing.Size(75, 23);
            this.btnCancelTop.TabIndex = 22;
            this.btnCancelTop.Text = "Cancel";
            this.btnCancelTop.UseVisualStyleBackColor = true;
            // 
            // panel1
            // 
            this.panel1.AutoScroll = true;
            this.panel1.Controls.Add(this.groupBox5);
            this.panel1.Controls.Add(this.groupBox4);
            this.panel1.Controls.Add(this.groupBox3);
            this.panel1.Controls.Add(this.groupBox2);
            this.panel1.Controls.Add(this.groupBox10);
            this.panel1.Controls.Add(this.groupBox9);
            this.panel1.Controls.Add(this.grpOctant);
            this.panel1.Controls.Add(this.groupBox1);
            this.panel1.Controls.Add(this.groupBox8);
            this.panel1.Location = new System.Drawing.Point(12, 41);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(330, 699);
            this.panel1.TabIndex = 24;
            this.panel1.Paint += new System.Windows.Forms.PaintEventHandler(this.panel1_Paint);
            // 
            // groupBox5
            // 
            this.groupBox5.Controls.Add(this.ddlLocation);
            this.groupBox5.Location = new System.Drawing.Point(3, 217);
            this.groupBox5.Name = "groupBox5";
            this.groupBox5.Size = new System.Drawing.Size(304, 47);
            this.groupBox5.TabIndex = 42;
            this.groupBox5.TabStop = false;
            this.groupBox5.Text = "Biopsy Location/Position";
            // 
            // ddlLocation
            // 
            this.ddlLocation.FormattingEnabled = true;
            this.ddlLocation.Items.AddRange(new object[] {
            "Distal PA",
            "Mid Canal to Verge",
            "Proximal PA",
            "SCJ",
            "SCJ to Mid Canal",
            "Verge",
            "Proximal SCJ"});
            this.ddlLocation.Location = new System.Drawing.Point(6, 19);
            this.ddlLocation.Name = "ddlLocation";
            this.ddlLocation.Size = new System.Drawing.Size(292, 21);
            this.ddlLocation.TabIndex = 0;
            // 
            // groupBox4
            // 
            this.groupBox4.Controls.Add(this.ddlOctant);
            this.groupBox4.Location = new System.Drawing.Point(3, 164);
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.Size = new System.Drawing.Size(304, 47);
            this.groupBox4.TabIndex = 41;
            this.groupBox4.TabStop = false;
            this.groupBox4.Text = "Biopsy Octant";
            // 
            // ddlOctant
            // 
            this.ddlOctant.FormattingEnabled = true;
            this.ddlOctant.Items.AddRange(new object[] {
            "Anterior",
            "Left Anterior",
            "Left Lateral",
            "Left Posterior",
            "Posterior",
            "Right Anterior",
            "Right Lateral",
            "Right Posterior"});
            this.ddlOctant.Location = new System.Drawing.Point(6, 19);
            this.ddlOctant.Name = "ddlOctant";
            this.ddlOctant.Size = new System.Drawing.Size(292, 21);
            this.ddlOctant.TabIndex = 0;
            // 
            // groupBox3
            // 
            this.groupBox3.Controls.Add(this.comboBox1);
            this.groupBox3.Location = new System.Drawing.Point(3, 270);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(304, 45);
            this.groupBox3.TabIndex = 40;
            this.groupBox3.TabStop = false;
            this.groupBox3.Text = "Sent To";
            // 
            // comboBox1
            // 
            this.comboBox1.FormattingEnabled = true;
            this.comboBox1.Location = new System.Drawing.Point(6, 18);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new System.Drawing.Size(292, 21);
            this.comboBox1.TabIndex = 0;
            this.comboBox1.KeyUp += new System.Windows.Forms.KeyEventHandler(this.comboBox1_KeyUp);
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.txtIndexLesionNumber);
            this.groupBox2.Location = new System.Drawing.Point(3, 113);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(304, 45);
            this.groupBox2.TabIndex = 39;
            this.groupBox2.TabStop = false;
            this.groupBox2.Text = "Index Lesion #";
            // 
            // txtIndexLesionNumber
            // 
            this.txtIndexLesionNumber.Location = new System.Drawing.Point(6, 19);
            this.txtIndexLesionNumber.Name = "txtIndexLesionNumber";
            this.txtIndexLesionNumber.Size = new System.Drawing.Size(292, 20);
            this.txtIndexLesionNumber.TabIndex = 1;
            // 
            // groupBox10
            // 
            this.groupBox10.Controls.Add(this.txtSummary);
            this.groupBox10.Location = new System.Drawing.Point(3, 611);
            this.groupBox10.Name = "groupBox10";
            this.groupBox10.Size = new System.Drawing.Size(304, 81);
            this.groupBox10.TabIndex = 26;
            this.groupBox10.TabStop = false;
            this.groupBox10.Text = "Summary";
            // 
            // txtSummary
            // 
            this.txtSummary.Location = new System.Drawing.Point(6, 19);
            this.txtSummary.Name = "txtSummary";
            this.txtSummary.ReadOnly = true;
            this.txtSummary.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical;
            this.txtSummary.Size = new System.Drawing.Size(292, 55);
            this.txtSummary.TabIndex = 0;
            this.txtSummary.Text = "";
            // 
            // groupBox9
            // 
            this.groupBox9.Controls.Add(this.txtAdditional);
            this.groupBox9.Location = new System.Drawing.Point(3, 533);
            this.groupBox9.Name = "groupBox9";
            this.groupBox9.Size = new System.Drawing.Size(304, 72);
            this.groupBox9.TabIndex = 25;
            this.groupBox9.TabStop = false;
            this.groupBox9.Text = "Additional Description";
            // 
            // txtAdditional
            // 
            this.txtAdditional.Location = new System.Drawing.Point(6, 19);
            this.txtAdditional.Name = "txtAdditional";
            this.txtAdditional.Size = new System.Drawing.Size(292, 47);
            this.txtAdditional.TabIndex = 0;
            this.txtAdditional.Text = "";
            // 
            // grpOctant
            // 
            this.grpOctant.Controls.Add(this.label1);
            this.grpOctant.Controls.Add(this.dateTimePicker1);
            this.grpOctant.Controls.Add(this.checkBox9);
            this.grpOctant.Controls.Add(this.checkBox3);
            this.grpOctant.Controls.Add(this.checkBox2);
            this.grpOctant.Controls.Add(this.checkBox5);
            this.grpOctant.Controls.Add(this.checkBox6);
            this.grpOctant.Controls.Add(this.checkBox7);
            this.grpOctant.Controls.Add(this.checkBox8);
            this.grpOctant.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.grpOctant.Location = new System.Drawing.Point(3, 321);
            this.grpOctant.Name = "grpOctant";
            this.grpOctant.Size = new System.Drawing.Size(304, 206);
            this.grpOctant.TabIndex = 24;
            this.grpOctant.TabStop = false;
            this.grpOctant.Text = "Histology";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(6, 20);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(66, 13);
            this.label1.TabIndex = 42;
            this.label1.Text = "Result Date:";
            // 
            // dateTimePicker1
            // 
            this.dateTimePicker1.Checked = false;
            this.dateTimePicker1.CustomFormat = "M/d/yyyy";
            this.dateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker1.Location = new System.Drawing.Point(74, 17);
            this.dateTimePicker1.Name = "dateTimePicker1";
            this.dateTimePicker1.Size = new System.Drawing.Size(110, 20);
            this.dateTimePicker1.TabIndex = 41;
            // 
            // checkBox9
            // 
            this.checkBox9.AutoSize = true;
            this.checkBox9.Location = new System.Drawing.Point(6, 112);
            this.checkBox9.Name = "checkBox9";
            this.checkBox9.Size = new System.Drawing.Size(200, 17);
            this.checkBox9.TabIndex = 10;
            this.checkBox9.Text = "LSIL (Condyloma; AIN 1; AIN 2 P16-)";
            this.checkBox9.UseVisualStyleBackColor = true;
            // 
            // checkBox3
            // 
            this.checkBox3.AutoSize = true;
            this.checkBox3.Location = new System.Drawing.Point(6, 89);
            this.checkBox3.Name = "checkBox3";
            this.checkBox3.Size = new System.Drawing.Size(274, 17);
            this.checkBox3.TabIndex = 9;
            this.checkBox3.Text = "Other (e.g. Atypia; P16 not done; call for clarification)";
            this.checkBox3.UseVisualStyleBackColor = true;
            // 
            // checkBox2
            // 
            this.checkBox2.AutoSize = true;
            this.checkBox2.Location = new System.Drawing.Point(6, 158);
            this.checkBox2.Name = "checkBox2";
            this.checkBox2.Size = new System.Drawing.Size(191, 17);
            this.checkBox2.TabIndex = 8;
            this.checkBox2.Text = "HSIL (AIN 2 P16+; AIN 2/3; AIN 3)";
            this.checkBox2.UseVisualStyleBackColor = true;
            // 
            // checkBox5
            // 
            this.checkBox5.AutoSize = true;
            this.checkBox5.Location = new System.Drawing.Point(6, 135);
            this.checkBox5.Name = "checkBox5";
            this.checkBox5.Size = new System.Drawing.Size(60, 17);
            this.checkBox5.TabIndex = 5;
            this.checkBox5.Text = "Cancer";
            this.checkBox5.UseVisualStyleBackColor = true;
            // 
            // checkBox6
            // 
            this.checkBox6.AutoSize = true;
            this.checkBox6.Location = new System.Drawing.Point(6, 66);
            this.checkBox6.Name = "checkBox6";
            this.checkBox6.Size = new System.Drawing.Size(155, 17);
            this.checkBox6.TabIndex = 4;
            this.checkBox6.Text = "Cannot r/o invasive cancer";
            this.checkBox6.UseVisualStyleBackColor = true;
            // 
            // checkBox7
            // 
            this.checkBox7.AutoSize = true;
            this.checkBox7.Location = new System.Drawing.Point(6, 181);
            this.checkBox7.Name = "checkBox7";
            this.checkBox7.Size = new System.Drawing.Size(96, 17);
            this.checkBox7.TabIndex = 3;
            this.checkBox7.Text = "Unstatisfactory";
            this.checkBox7.UseVisualStyleBackColor = true;
            // 
            // checkBox8
            // 
            this.checkBox8.AutoSize = true;
            this.checkBox8.Location = new System.Drawing.Point(6, 43);
            this.checkBox8.Name = "checkBox8";
            this.checkBox8.Size = new System.Drawing.Size(59, 17);
            this.checkBox8.TabIndex = 2;
            this.checkBox8.Text = "Benign";
            this.checkBox8.UseVisualStyleBackColor = true;
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.txtBiopsyID);
            this.groupBox1.Location = new System.Drawing.Point(3, 58);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(304, 49);
            this.groupBox1.TabIndex = 23;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "Biopsy ID";
            // 
            // txtBiopsyID
            // 
            this.txtBiopsyID.Location = new System.Drawing.Point(6, 19);
            this.txtBiopsyID.Name = "txtBiopsyID";
            this.txtBiopsyID.Size = new System.Drawing.Size(292, 20);
            this.txtBiopsyID.TabIndex = 0;
            // 
            // groupBox8
            // 
            this.groupBox8.Controls.Add(this.txtLesionID);
            this.groupBox8.Location = new System.Drawing.Point(3, 3);
            this.groupBox8.Name = "groupBox8";
            this.groupBox8.Size = new System.Drawing.Size(304, 49);
            this.groupBox8.TabIndex = 22;
            this.groupBox8.TabStop = false;
            this.groupBox8.Text = "Lesion ID";
            // 
            // txtLesionID
            // 
            this.txtLesionID.Location = new System.Drawing.Point(6, 19);
            this.txtLesionID.Name = "txtLesionID";
            this.txtLesionID.Size = new System.Drawing.Size(292, 20);
            this.txtLesionID.TabIndex = 0;
            // 
            // frmBiopsyPopup
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(343, 743);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.btnOKTop);
            this.Controls.Add(this.btnCancelTop);
            this.Name = "frmBiopsyPopup";
            this.Text = "Biopsy Results";
            this.Load += new System.EventHandler(this.frmBiopsyPopup_Load);
            this.Resize += new System.EventHandler(this.frmBiopsyPopup_Resize);
            this.panel1.ResumeLayout(false);
            this.groupBox5.ResumeLayout(false);
            this.groupBox4.ResumeLayout(false);
            this.groupBox3.ResumeLayout(false);
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            this.groupBox10.ResumeLayout(false);
            this.groupBox9.ResumeLayout(false);
            this.grpOctant.ResumeLayout(false);
            this.grpOctant.PerformLayout();
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.groupBox8.ResumeLayout(false);
            this.groupBox8.PerformLayout();
            this.ResumeLayout(false);

        }
    }
}
