/*
 * A dialog for editing a chart marker's ID and description, with a read-only RTF summary that
 * follows the text boxes as they change. The constructor saves the marker's description and
 * name-value list, loads the text boxes, then hooks handlers that rebuild the summary from a
 * throwaway copy. OK writes the texts into the marker, while Cancel writes the saved values back.
 * Both resets run the same sequence on the chart. Closing by any other route runs the Cancel path
 * through the ClosingFromX flag.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Text;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;

namespace SOAnnotationChartForm
{
    public class frmMarkerPopup : Form
    {
        private Button btnOKTop;
        private Button btnCancelTop;
        private Panel panel1;
        private GroupBox grpSummary;
        private RichTextBox txtSummary;
        private GroupBox grpAddtnl;
        private RichTextBox txtAdditional;
        private GroupBox groupBox1;
        private TextBox txtMarkerID;
        
        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        
        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.btnOKTop = new System.Windows.Forms.Button();
            this.btnCancelTop = new System.Windows.Forms.Button();
            this.panel1 = new System.Windows.Forms.Panel();
            this.grpSummary = new System.Windows.Forms.GroupBox();
            this.txtSummary = new System.Windows.Forms.RichTextBox();
            this.grpAddtnl = new System.Windows.Forms.GroupBox();
            this.txtAdditional = new System.Windows.Forms.RichTextBox();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.txtMarkerID = new System.Windows.Forms.TextBox();
            this.panel1.SuspendLayout();
            this.grpSummary.SuspendLayout();
            this.grpAddtnl.SuspendLayout();
            this.groupBox1.SuspendLayout();
            this.SuspendLayout();
            // 
            // btnOKTop
            // 
            this.btnOKTop.Location = new System.Drawing.Point(262, 12);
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
            this.panel1.Controls.Add(this.grpSummary);
            this.panel1.Controls.Add(this.grpAddtnl);
            this.panel1.Controls.Add(this.groupBox1);
            this.panel1.Location = new System.Drawing.Point(12, 41);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(348, 225);
            this.panel1.TabIndex = 24;
            this.panel1.Paint += new System.Windows.Forms.PaintEventHandler(this.panel1_Paint);
            // 
            // grpSummary
            // 
            this.grpSummary.Controls.Add(this.txtSummary);
            this.grpSummary.Location = new System.Drawing.Point(3, 136);
            this.grpSummary.Name = "grpSummary";
            this.grpSummary.Size = new System.Drawing.Size(322, 81);
            this.grpSummary.TabIndex = 21;
            this.grpSummary.TabStop = false;
            this.grpSummary.Text = "Summary";
            // 
            // txtSummary
            // 
            this.txtSummary.Location = new System.Drawing.Point(6, 19);
            this.txtSummary.Name = "txtSummary";
            this.txtSummary.ReadOnly = true;
            this.txtSummary.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical;
            this.txtSummary.Size = new System.Drawing.Size(305, 55);
            this.txtSummary.TabIndex = 0;
            this.txtSummary.Text = "";
            // 
            // grpAddtnl
            // 
            this.grpAddtnl.Controls.Add(this.txtAdditional);
            this.grpAddtnl.Location = new System.Drawing.Point(3, 58);
            this.grpAddtnl.Name = "grpAddtnl";
            this.grpAddtnl.Size = new System.Drawing.Size(322, 72);
            this.grpAddtnl.TabIndex = 20;
            this.grpAddtnl.TabStop = false;
            this.grpAddtnl.Text = "Description";
            // 
            // txtAdditional
            // 
            this.txtAdditional.Location = new System.Drawing.Point(6, 19);
            this.txtAdditional.Name = "txtAdditional";
            this.txtAdditional.Size = new System.Drawing.Size(305, 47);
            this.txtAdditional.TabIndex = 0;
            this.txtAdditional.Text = "";
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.txtMarkerID);
            this.groupBox1.Location = new System.Drawing.Point(3, 3);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(322, 49);
            this.groupBox1.TabIndex = 19;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "Marker ID";
            // 
            // txtMarkerID
            // 
            this.txtMarkerID.Location = new System.Drawing.Point(6, 19);
            this.txtMarkerID.Name = "txtMarkerID";
            this.txtMarkerID.Size = new System.Drawing.Size(305, 20);
            this.txtMarkerID.TabIndex = 0;
            // 
            // frmMarkerPopup
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(365, 276);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.btnOKTop);
            this.Controls.Add(this.btnCancelTop);
            this.Name = "frmMarkerPopup";
            this.Text = "Marker Popup";
            this.Resize += new System.EventHandler(frmMarkerPopup_Resize);
            this.panel1.ResumeLayout(false);
            this.grpSummary.ResumeLayout(false);
            this.grpAddtnl.ResumeLayout(false);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// The marker being edited. Only Complete and the cancel path write into it.
        /// </summary>
        public SOAnnotationChart.MarkerAnnotation MarkerAnnotation = null;
        /// <summary>
        /// Cancel writes this into Descriptors.Descriptors, and this form never gives it a value
        /// other than the empty string.
        /// </summary>
        private string _OrigDescriptor = "";
        private string _OrigAdditionalDescriptor = "";
        private List<SOAnnotationChart.SummaryNameValuePair> _OrigNVPairList = null;
        private SOAnnotationChart _ann = null;
        /// <summary>
        /// Starts true. OK and Cancel clear it before closing, so FormClosed can tell a button
        /// close from any other close.
        /// </summary>
        bool ClosingFromX = true;
        
        public frmMarkerPopup(SOAnnotationChart.MarkerAnnotation a, SOAnnotationChart ann)
        {
            InitializeComponent();
            _ann = ann;
            MarkerAnnotation = a;

            _OrigAdditionalDescriptor = a.Descriptors.Additional;
            // This keeps the list reference. Complete assigns a new list rather than changing this
            // one, so Cancel can put the old list back.
            _OrigNVPairList = a.nvPairList;

            initChangesAndLoadProperties();

            this.FormClosed += new FormClosedEventHandler(frmMarkerPopup_FormClosed);
            btnOKTop.Click += new EventHandler(btnOK_Click);
            btnCancelTop.Click += new EventHandler(btnCancel_Click);
        }

        private void initChangesAndLoadProperties()
        {
            // load text boxes
            txtMarkerID.Text = MarkerAnnotation.Annotation.Text;
            // The texts are loaded before the TextChanged handlers are attached, so loading does
            // not fire them; the summary is then built once by an explicit call.
            txtAdditional.Text = _OrigAdditionalDescriptor;

            // add change handlers
            txtMarkerID.TextChanged += new EventHandler(txtMarkerID_TextChanged);
            txtAdditional.TextChanged += new EventHandler(txtAdditional_TextChanged);

            createSummary();
        }

        private void txtMarkerID_TextChanged(object sender, EventArgs e)
        {
            // This resizes the live annotation, whose Text is not changed until OK.
            MarkerAnnotation.Annotation.ResizeToContent();
            createSummary();
        }

        private void txtAdditional_TextChanged(object sender, EventArgs e)
        {
            createSummary();
        }

        private void createSummary()
        {
            // The summary is built from a new annotation that never joins the chart, so previewing
            // edits leaves the real marker untouched.
            SOAnnotationChart.MarkerAnnotation a = new SOAnnotationChart.MarkerAnnotation();
            a.Annotation = new CalloutAnnotation();
            a.Descriptors = new SOAnnotationChart.MarkerDescriptors();

            a.Annotation.Text = this.txtMarkerID.Text;
            a.Descriptors.Descriptors = "";
            a.Descriptors.Additional = this.txtAdditional.Text;
            a.nvPairList = new List<SOAnnotationChart.SummaryNameValuePair>();
            List<SOAnnotationChart.MarkerAnnotation> l = new List<SOAnnotationChart.MarkerAnnotation>();

            a.Annotation.Tag = "Marker";
            a.Annotation.ToolTip = "Popup";

            l.Add(a);

            // The one-item list and the chart's annotation list go to getMarkerDescriptors, and
            // its RTF result replaces the summary.
            this.txtSummary.Rtf = SOAnnotationChart.getMarkerDescriptors(l, _ann.getAnnotationList());
        }


        private void btnOK_Click(object sender, EventArgs e)
        {
            ClosingFromX = false;
            _ann.AutoRevertStateFix();
            _ann.nullifyLastMA();


            // The same three calls, in the same order, close the Cancel path; keep the two in
            // step.
            _ann.setCurrentAnnotationType(_ann, SOAnnotationChart.AnnotationType.None);
            _ann.setCurrentAnnotationType(this, SOAnnotationChart.AnnotationType.Marker);
            _ann.setCurrentAnnotationType(this, SOAnnotationChart.AnnotationType.None);
            Complete();
        }

        private void btnCancel_Click(object sender, EventArgs e)
        {
            // Cleared first so the FormClosed raised by Close below does not run this method a
            // second time.
            ClosingFromX = false;
            MarkerAnnotation.Annotation.ResizeToContent();
            MarkerAnnotation.Descriptors.Descriptors = _OrigDescriptor;
            MarkerAnnotation.Descriptors.Additional = _OrigAdditionalDescriptor;
            MarkerAnnotation.nvPairList = _OrigNVPairList;
            // DialogResult is set before Close so the caller sees Cancel.
            this.DialogResult = System.Windows.Forms.DialogResult.Cancel;

            _ann.AutoRevertStateFix();
            _ann.nullifyLastMA();

            _ann.setCurrentAnnotationType(_ann, SOAnnotationChart.AnnotationType.None);
            _ann.setCurrentAnnotationType(this, SOAnnotationChart.AnnotationType.Marker);
            _ann.setCurrentAnnotationType(this, SOAnnotationChart.AnnotationType.None);
            this.Close();
        }

        /// <summary>
        /// Completes the marker annotation process
        /// </summary>
        private void Complete()
        {
            MarkerAnnotation.Annotation.Text = txtMarkerID.Text;
            MarkerAnnotation.Annotation.ResizeToContent();
            // OK clears Descriptors and replaces the name-value list with an empty one, whatever
            // the marker held before.
            MarkerAnnotation.Descriptors.Descriptors = "";
            MarkerAnnotation.Descriptors.Additional = txtAdditional.Text;
            MarkerAnnotation.nvPairList = new List<SOAnnotationChart.SummaryNameValuePair>();
            this.DialogResult = System.Windows.Forms.DialogResult.OK;
            this.Close();
        }

        private void frmMarkerPopup_FormClosed(Object sender, FormClosedEventArgs e)
        {
            // Reached when the form closes other than through OK or Cancel, such as the window's X
            // button.
            if (ClosingFromX)
                this.btnCancel_Click(sender, e);
        }


        private void panel1_Paint(object sender, PaintEventArgs e)
        {

        }

        private void frmMarkerPopup_Resize(object sender, EventArgs e)
        {
            // Fits the scrolling panel to the form: a form Height of 315 with panel Top 41 gives
            // 315 − 81 = 234.
            this.panel1.Height = this.Height - (panel1.Top + 40);
            this.panel1.Width = this.Width - 30;
                
        }

    }

}
