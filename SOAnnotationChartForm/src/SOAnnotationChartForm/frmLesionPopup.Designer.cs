using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;
using System.Drawing;


namespace SOAnnotationChartForm
{
    partial class frmLesionPopup : Form
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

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
            this.btnAddBiopsyTop = new System.Windows.Forms.Button();
            this.btnOKTop = new System.Windows.Forms.Button();
            this.btnCancelTop = new System.Windows.Forms.Button();
            this.panel1 = new System.Windows.Forms.Panel();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.txtIndexLesionNumber = new System.Windows.Forms.TextBox();
            this.grpPosition = new System.Windows.Forms.GroupBox();
            this.checkBox12 = new System.Windows.Forms.CheckBox();
            this.checkBox4 = new System.Windows.Forms.CheckBox();
            this.checkBox10 = new System.Windows.Forms.CheckBox();
            this.checkBox11 = new System.Windows.Forms.CheckBox();
            this.checkBox13 = new System.Windows.Forms.CheckBox();
            this.checkBox14 = new System.Windows.Forms.CheckBox();
            this.checkBox16 = new System.Windows.Forms.CheckBox();
            this.grpOctant = new System.Windows.Forms.GroupBox();
            this.checkBox9 = new System.Windows.Forms.CheckBox();
            this.checkBox3 = new System.Windows.Forms.CheckBox();
            this.checkBox2 = new System.Windows.Forms.CheckBox();
            this.checkBox1 = new System.Windows.Forms.CheckBox();
            this.checkBox5 = new System.Windows.Forms.CheckBox();
            this.checkBox6 = new System.Windows.Forms.CheckBox();
            this.checkBox7 = new System.Windows.Forms.CheckBox();
            this.checkBox8 = new System.Windows.Forms.CheckBox();
            this.eGrpExtraCharacteristicts = new ExpandableGroupboxLibrary.ExpandableGroupboxControl();
            this.grpColor = new System.Windows.Forms.GroupBox();
            this.chkErythematous = new System.Windows.Forms.CheckBox();
            this.chkHyperpigmented = new System.Windows.Forms.CheckBox();
            this.chkLeukoplakic = new System.Windows.Forms.CheckBox();
            this.chkAcetowhite = new System.Windows.Forms.CheckBox();
            this.grpLugols = new System.Windows.Forms.GroupBox();
            this.chkLStainNotDone = new System.Windows.Forms.CheckBox();
            this.chkLPositive = new System.Windows.Forms.CheckBox();
            this.chkLPartial = new System.Windows.Forms.CheckBox();
            this.chkLNegative = new System.Windows.Forms.CheckBox();
            this.grpBorders = new System.Windows.Forms.GroupBox();
            this.chkHeapedUp = new System.Windows.Forms.CheckBox();
            this.chkIndestinct = new System.Windows.Forms.CheckBox();
            this.chkDistinct = new System.Windows.Forms.CheckBox();
            this.grpMetaplastic = new System.Windows.Forms.GroupBox();
            this.chkEpithHoneycomb = new System.Windows.Forms.CheckBox();
            this.chkLacyMetaplasia = new System.Windows.Forms.CheckBox();
            this.chkAClustGlands = new System.Windows.Forms.CheckBox();
            this.chkAMetaplasia = new System.Windows.Forms.CheckBox();
            this.chkNormSquamMetaplasia = new System.Windows.Forms.CheckBox();
            this.grpValscularPatterns = new System.Windows.Forms.GroupBox();
            this.chkFriable = new System.Windows.Forms.CheckBox();
            this.chkAbnormalVessels = new System.Windows.Forms.CheckBox();
            this.chkWartyVessels = new System.Windows.Forms.CheckBox();
            this.chkStriatedVessels = new System.Windows.Forms.CheckBox();
            this.chkMosaicPattern = new System.Windows.Forms.CheckBox();
            this.chkPunctuation = new System.Windows.Forms.CheckBox();
            this.grpContour = new System.Windows.Forms.GroupBox();
            this.chkUlcerated = new System.Windows.Forms.CheckBox();
            this.chkMicroPapillae = new System.Windows.Forms.CheckBox();
            this.chkWartyPapillae = new System.Windows.Forms.CheckBox();
            this.chkGranular = new System.Windows.Forms.CheckBox();
            this.chkThickened = new System.Windows.Forms.CheckBox();
            this.chkVerrucous = new System.Windows.Forms.CheckBox();
            this.chkRaised = new System.Windows.Forms.CheckBox();
            this.chkFlat = new System.Windows.Forms.CheckBox();
            this.grpInTreatmentArm = new System.Windows.Forms.GroupBox();
            this.comboBox1 = new System.Windows.Forms.ComboBox();
            this.label2 = new System.Windows.Forms.Label();
            this.mtxttrdate = new System.Windows.Forms.DateTimePicker();
            this.label1 = new System.Windows.Forms.Label();
            this.GroupBox28 = new System.Windows.Forms.GroupBox();
            this.txtNotTreated = new System.Windows.Forms.RichTextBox();
            this.rbTreatmentArmTreatedNo = new System.Windows.Forms.RadioButton();
            this.rbTreatmentArmTreatedYes = new System.Windows.Forms.RadioButton();
            this.grpClinicalImpressions = new System.Windows.Forms.GroupBox();
            this.checkBox18 = new System.Windows.Forms.CheckBox();
            this.checkBox17 = new System.Windows.Forms.CheckBox();
            this.checkBox15 = new System.Windows.Forms.CheckBox();
            this.chkICancer = new System.Windows.Forms.CheckBox();
            this.chkIHSIL = new System.Windows.Forms.CheckBox();
            this.chkILSIL = new System.Windows.Forms.CheckBox();
            this.chkIAtypia = new System.Windows.Forms.CheckBox();
            this.chkINormal = new System.Windows.Forms.CheckBox();
            this.grpSummary = new System.Windows.Forms.GroupBox();
            this.txtSummary = new System.Windows.Forms.RichTextBox();
            this.grpAddtnl = new System.Windows.Forms.GroupBox();
            this.txtAdditional = new System.Windows.Forms.RichTextBox();
            this.groupBox8 = new System.Windows.Forms.GroupBox();
            this.txtMarkerLabel = new System.Windows.Forms.TextBox();
            this.panel1.SuspendLayout();
            this.groupBox1.SuspendLayout();
            this.grpPosition.SuspendLayout();
            this.grpOctant.SuspendLayout();
            this.eGrpExtraCharacteristicts.SuspendLayout();
            this.grpColor.SuspendLayout();
            this.grpLugols.SuspendLayout();
            this.grpBorders.SuspendLayout();
            this.grpMetaplastic.SuspendLayout();
            this.grpValscularPatterns.SuspendLayout();
            this.grpContour.SuspendLayout();
            this.grpInTreatmentArm.SuspendLayout();
            this.GroupBox28.SuspendLayout();
            this.grpClinicalImpressions.SuspendLayout();
            this.grpSummary.SuspendLayout();
            this.grpAddtnl.SuspendLayout();
            this.groupBox8.SuspendLayout();
            this.SuspendLayout();
            // 
            // btnAddBiopsyTop
            // 
            this.btnAddBiopsyTop.Location = new System.Drawing.Point(118, 12);
            this.btnAddBiopsyTop.Name = "btnAddBiopsyTop";
            this.btnAddBiopsyTop.Size = new System.Drawing.Size(271, 23);
            this.btnAddBiopsyTop.TabIndex = 23;
            this.btnAddBiopsyTop.Text = "Add Biopsy";
            this.btnAddBiopsyTop.UseVisualStyleBackColor = true;
            // 
            // btnOKTop
            // 
            this.btnOKTop.Location = new System.Drawing.Point(418, 12);
            this.btnOKTop.Name = "btnOKTop";
            this.btnOKTop.Size = new System.Drawing.Size(75, 23);
            this.btnOKTop.TabIndex = 22;
            this.btnOKTop.Text = "OK";
            this.btnOKTop.UseVisualStyleBackColor = true;
            // 
            // btnCancelTop
            // 
            this.btnCancelTop.Location = new System.Drawing.Point(15, 12);
            this.btnCancelTop.Name = "btnCancelTop";
            this.btnCancelTop.Size = new System.Drawing.Size(75, 23);
            this.btnCancelTop.TabIndex = 21;
            this.btnCancelTop.Text = "Cancel";
            this.btnCancelTop.UseVisualStyleBackColor = true;
            // 
            // panel1
            // 
            this.panel1.AutoScroll = true;
            this.panel1.Controls.Add(this.groupBox1);
            this.panel1.Controls.Add(this.grpPosition);
            this.panel1.Controls.Add(this.grpOctant);
            this.panel1.Controls.Add(this.eGrpExtraCharacteristicts);
            this.panel1.Controls.Add(this.grpInTreatmentArm);
            this.panel1.Controls.Add(this.grpClinicalImpressions);
            this.panel1.Controls.Add(this.grpSummary);
            this.panel1.Controls.Add(this.grpAddtnl);
            this.panel1.Controls.Add(this.groupBox8);
            this.panel1.Location = new System.Drawing.Point(12, 41);
            this.panel1.Name = "panel1";
            this.panel1.Size = new System.Drawing.Size(509, 573);
            this.panel1.TabIndex = 24;
            this.panel1.Paint += new System.Windows.Forms.PaintEventHandler(panel1_Paint);
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.txtIndexLesionNumber);
            this.groupBox1.Location = new System.Drawing.Point(3, 58);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(478, 45);
            this.groupBox1.TabIndex = 39;
            this.groupBox1.TabStop = false;
            this.groupBox1.Text = "Index Lesion #";
            // 
            // txtIndexLesionNumber
            // 
            this.txtIndexLesionNumber.Location = new System.Drawing.Point(6, 19);
            this.txtIndexLesionNumber.Name = "txtIndexLesionNumber";
            this.txtIndexLesionNumber.Size = new System.Drawing.Size(466, 20);
            this.txtIndexLesionNumber.TabIndex = 1;
            // 
            // grpPosition
            // 
            this.grpPosition.Controls.Add(this.checkBox12);
            this.grpPosition.Controls.Add(this.checkBox4);
            this.grpPosition.Controls.Add(this.checkBox10);
            this.grpPosition.Controls.Add(this.checkBox11);
            this.grpPosition.Controls.Add(this.checkBox13);
            this.grpPosition.Controls.Add(this.checkBox14);
            this.grpPosition.Controls.Add(this.checkBox16);
            this.grpPosition.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.grpPosition.Location = new System.Drawing.Point(237, 219);
            this.grpPosition.Name = "grpPosition";
            this.grpPosition.Size = new System.Drawing.Size(244, 113);
            this.grpPosition.TabIndex = 35;
            this.grpPosition.TabStop = false;
            this.grpPosition.Text = "Location/Position";
            // 
            // checkBox12
            // 
            this.checkBox12.AutoSize = true;
            this.checkBox12.Location = new System.Drawing.Point(128, 65);
            this.checkBox12.Name = "checkBox12";
            this.checkBox12.Size = new System.Drawing.Size(87, 17);
            this.checkBox12.TabIndex = 11;
            this.checkBox12.Text = "Proximal SCJ";
            this.checkBox12.UseVisualStyleBackColor = true;
            // 
            // checkBox4
            // 
            this.checkBox4.AutoSize = true;
            this.checkBox4.Location = new System.Drawing.Point(6, 65);
            this.checkBox4.Name = "checkBox4";
            this.checkBox4.Size = new System.Drawing.Size(116, 17);
            this.checkBox4.TabIndex = 10;
            this.checkBox4.Text = "Mid Canal to Verge";
            this.checkBox4.UseVisualStyleBackColor = true;
            // 
            // checkBox10
            // 
            this.checkBox10.AutoSize = true;
            this.checkBox10.Location = new System.Drawing.Point(6, 42);
            this.checkBox10.Name = "checkBox10";
            this.checkBox10.Size = new System.Drawing.Size(107, 17);
            this.checkBox10.TabIndex = 9;
            this.checkBox10.Text = "SCJ to Mid Canal";
            this.checkBox10.UseVisualStyleBackColor = true;
            // 
            // checkBox11
            // 
            this.checkBox11.AutoSize = true;
            this.checkBox11.Location = new System.Drawing.Point(128, 42);
            this.checkBox11.Name = "checkBox11";
            this.checkBox11.Size = new System.Drawing.Size(54, 17);
            this.checkBox11.TabIndex = 8;
            this.checkBox11.Text = "Verge";
            this.checkBox11.UseVisualStyleBackColor = true;
            // 
            // checkBox13
            // 
            this.checkBox13.AutoSize = true;
            this.checkBox13.Location = new System.Drawing.Point(6, 88);
            this.checkBox13.Name = "checkBox13";
            this.checkBox13.Size = new System.Drawing.Size(82, 17);
            this.checkBox13.TabIndex = 5;
            this.checkBox13.Text = "Proximal PA";
            this.checkBox13.UseVisualStyleBackColor = true;
            // 
            // checkBox14
            // 
            this.checkBox14.AutoSize = true;
            this.checkBox14.Location = new System.Drawing.Point(128, 19);
            this.checkBox14.Name = "checkBox14";
            this.checkBox14.Size = new System.Drawing.Size(69, 17);
            this.checkBox14.TabIndex = 4;
            this.checkBox14.Text = "Distal PA";
            this.checkBox14.UseVisualStyleBackColor = true;
            // 
            // checkBox16
            // 
            this.checkBox16.AutoSize = true;
            this.checkBox16.Location = new System.Drawing.Point(6, 19);
            this.checkBox16.Name = "checkBox16";
            this.checkBox16.Size = new System.Drawing.Size(45, 17);
            this.checkBox16.TabIndex = 2;
            this.checkBox16.Text = "SCJ";
            this.checkBox16.UseVisualStyleBackColor = true;
            // 
            // grpOctant
            // 
            this.grpOctant.Controls.Add(this.checkBox9);
            this.grpOctant.Controls.Add(this.checkBox3);
            this.grpOctant.Controls.Add(this.checkBox2);
            this.grpOctant.Controls.Add(this.checkBox1);
            this.grpOctant.Controls.Add(this.checkBox5);
            this.grpOctant.Controls.Add(this.checkBox6);
            this.grpOctant.Controls.Add(this.checkBox7);
            this.grpOctant.Controls.Add(this.checkBox8);
            this.grpOctant.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.grpOctant.Location = new System.Drawing.Point(3, 219);
            this.grpOctant.Name = "grpOctant";
            this.grpOctant.Size = new System.Drawing.Size(228, 113);
            this.grpOctant.TabIndex = 34;
            this.grpOctant.TabStop = false;
            this.grpOctant.Text = "Octant";
            // 
            // checkBox9
            // 
            this.checkBox9.AutoSize = true;
            this.checkBox9.Location = new System.Drawing.Point(6, 65);
            this.checkBox9.Name = "checkBox9";
            this.checkBox9.Size = new System.Drawing.Size(88, 17);
            this.checkBox9.TabIndex = 10;
            this.checkBox9.Text = "Left Posterior";
            this.checkBox9.UseVisualStyleBackColor = true;
            // 
            // checkBox3
            // 
            this.checkBox3.AutoSize = true;
            this.checkBox3.Location = new System.Drawing.Point(6, 42);
            this.checkBox3.Name = "checkBox3";
            this.checkBox3.Size = new System.Drawing.Size(83, 17);
            this.checkBox3.TabIndex = 9;
            this.checkBox3.Text = "Left Anterior";
            this.checkBox3.UseVisualStyleBackColor = true;
            // 
            // checkBox2
            // 
            this.checkBox2.AutoSize = true;
            this.checkBox2.Location = new System.Drawing.Point(106, 42);
            this.checkBox2.Name = "checkBox2";
            this.checkBox2.Size = new System.Drawing.Size(90, 17);
            this.checkBox2.TabIndex = 8;
            this.checkBox2.Text = "Right Anterior";
            this.checkBox2.UseVisualStyleBackColor = true;
            // 
            // checkBox1
            // 
            this.checkBox1.AutoSize = true;
            this.checkBox1.Location = new System.Drawing.Point(106, 65);
            this.checkBox1.Name = "checkBox1";
            this.checkBox1.Size = new System.Drawing.Size(95, 17);
            this.checkBox1.TabIndex = 7;
            this.checkBox1.Text = "Right Posterior";
            this.checkBox1.UseVisualStyleBackColor = true;
            // 
            // checkBox5
            // 
            this.checkBox5.AutoSize = true;
            this.checkBox5.Location = new System.Drawing.Point(6, 88);
            this.checkBox5.Name = "checkBox5";
            this.checkBox5.Size = new System.Drawing.Size(79, 17);
            this.checkBox5.TabIndex = 5;
            this.checkBox5.Text = "Left Lateral";
            this.checkBox5.UseVisualStyleBackColor = true;
            // 
            // checkBox6
            // 
            this.checkBox6.AutoSize = true;
            this.checkBox6.Location = new System.Drawing.Point(106, 19);
            this.checkBox6.Name = "checkBox6";
            this.checkBox6.Size = new System.Drawing.Size(62, 17);
            this.checkBox6.TabIndex = 4;
            this.checkBox6.Text = "Anterior";
            this.checkBox6.UseVisualStyleBackColor = true;
            // 
            // checkBox7
            // 
            this.checkBox7.AutoSize = true;
            this.checkBox7.Location = new System.Drawing.Point(106, 88);
            this.checkBox7.Name = "checkBox7";
            this.checkBox7.Size = new System.Drawing.Size(86, 17);
            this.checkBox7.TabIndex = 3;
            this.checkBox7.Text = "Right Lateral";
            this.checkBox7.UseVisualStyleBackColor = true;
            // 
            // checkBox8
            // 
            this.checkBox8.AutoSize = true;
            this.checkBox8.Location = new System.Drawing.Point(6, 19);
            this.checkBox8.Name = "checkBox8";
            this.checkBox8.Size = new System.Drawing.Size(67, 17);
            this.checkBox8.TabIndex = 2;
            this.checkBox8.Text = "Posterior";
            this.checkBox8.UseVisualStyleBackColor = true;
            // 
            // eGrpExtraCharacteristicts
            // 
            this.eGrpExtraCharacteristicts.Caption = "Additional Characteristics";
            this.eGrpExtraCharacteristicts.Controls.Add(this.grpColor);
            this.eGrpExtraCharacteristicts.Controls.Add(this.grpLugols);
            this.eGrpExtraCharacteristicts.Controls.Add(this.grpBorders);
            this.eGrpExtraCharacteristicts.Controls.Add(this.grpMetaplastic);
            this.eGrpExtraCharacteristicts.Controls.Add(this.grpValscularPatterns);
            this.eGrpExtraCharacteristicts.Controls.Add(this.grpContour);
            this.eGrpExtraCharacteristicts.ExpandedSize = new System.Drawing.Size(478, 358);
            this.eGrpExtraCharacteristicts.HeaderClickExpand = true;
            this.eGrpExtraCharacteristicts.Location = new System.Drawing.Point(3, 415);
            this.eGrpExtraCharacteristicts.Name = "eGrpExtraCharacteristicts";
            this.eGrpExtraCharacteristicts.Size = new System.Drawing.Size(478, 358);
            this.eGrpExtraCharacteristicts.TabIndex = 33;
            // 
            // grpColor
            // 
            this.grpColor.Controls.Add(this.chkErythematous);
            this.grpColor.Controls.Add(this.chkHyperpigmented);
            this.grpColor.Controls.Add(this.chkLeukoplakic);
            this.grpColor.Controls.Add(this.chkAcetowhite);
            this.grpColor.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.grpColor.Location = new System.Drawing.Point(337, 237);
            this.grpColor.Name = "grpColor";
            this.grpColor.Size = new System.Drawing.Size(137, 114);
            this.grpColor.TabIndex = 22;
            this.grpColor.TabStop = false;
            this.grpColor.Text = "Color";
            // 
            // chkErythematous
            // 
            this.chkErythematous.AutoSize = true;
            this.chkErythematous.Location = new System.Drawing.Point(6, 88);
            this.chkErythematous.Name = "chkErythematous";
            this.chkErythematous.Size = new System.Drawing.Size(90, 17);
            this.chkErythematous.TabIndex = 5;
            this.chkErythematous.Text = "Erythematous";
            this.chkErythematous.UseVisualStyleBackColor = true;
            // 
            // chkHyperpigmented
            // 
            this.chkHyperpigmented.AutoSize = true;
            this.chkHyperpigmented.Location = new System.Drawing.Point(6, 65);
            this.chkHyperpigmented.Name = "chkHyperpigmented";
            this.chkHyperpigmented.Size = new System.Drawing.Size(103, 17);
            this.chkHyperpigmented.TabIndex = 4;
            this.chkHyperpigmented.Text = "Hyperpigmented";
            this.chkHyperpigmented.UseVisualStyleBackColor = true;
            // 
            // chkLeukoplakic
            // 
            this.chkLeukoplakic.AutoSize = true;
            this.chkLeukoplakic.Location = new System.Drawing.Point(6, 42);
            this.chkLeukoplakic.Name = "chkLeukoplakic";
            this.chkLeukoplakic.Size = new System.Drawing.Size(84, 17);
            this.chkLeukoplakic.TabIndex = 3;
            this.chkLeukoplakic.Text = "Leukoplakic";
            this.chkLeukoplakic.UseVisualStyleBackColor = true;
            // 
            // chkAcetowhite
            // 
            this.chkAcetowhite.AutoSize = true;
            this.chkAcetowhite.Location = new System.Drawing.Point(6, 19);
            this.chkAcetowhite.Name = "chkAcetowhite";
            this.chkAcetowhite.Size = new System.Drawing.Size(79, 17);
            this.chkAcetowhite.TabIndex = 2;
            this.chkAcetowhite.Text = "Acetowhite";
            this.chkAcetowhite.UseVisualStyleBackColor = true;
            // 
            // grpLugols
            // 
            this.grpLugols.Controls.Add(this.chkLStainNotDone);
            this.grpLugols.Controls.Add(this.chkLPositive);
            this.grpLugols.Controls.Add(this.chkLPartial);
            this.grpLugols.Controls.Add(this.chkLNegative);
            this.grpLugols.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.grpLugols.Location = new System.Drawing.Point(132, 237);
            this.grpLugols.Name = "grpLugols";
            this.grpLugols.Size = new System.Drawing.Size(199, 114);
            this.grpLugols.TabIndex = 21;
            this.grpLugols.TabStop = false;
            this.grpLugols.Text = "Lugol\'s";
            // 
            // chkLStainNotDone
            // 
            this.chkLStainNotDone.AutoSize = true;
            this.chkLStainNotDone.Location = new System.Drawing.Point(6, 88);
            this.chkLStainNotDone.Name = "chkLStainNotDone";
            this.chkLStainNotDone.Size = new System.Drawing.Size(149, 17);
            this.chkLStainNotDone.TabIndex = 5;
            this.chkLStainNotDone.Text = "Lugol\'s Staining Not Done";
            this.chkLStainNotDone.UseVisualStyleBackColor = true;
            // 
            // chkLPositive
            // 
            this.chkLPositive.AutoSize = true;
            this.chkLPositive.Location = new System.Drawing.Point(6, 65);
            this.chkLPositive.Name = "chkLPositive";
            this.chkLPositive.Size = new System.Drawing.Size(99, 17);
            this.chkLPositive.TabIndex = 4;
            this.chkLPositive.Text = "Lugol\'s Positive";
            this.chkLPositive.UseVisualStyleBackColor = true;
            // 
            // chkLPartial
            // 
            this.chkLPartial.AutoSize = true;
            this.chkLPartial.Location = new System.Drawing.Point(6, 42);
            this.chkLPartial.Name = "chkLPartial";
            this.chkLPartial.Size = new System.Drawing.Size(91, 17);
            this.chkLPartial.TabIndex = 3;
            this.chkLPartial.Text = "Lugol\'s Partial";
            this.chkLPartial.UseVisualStyleBackColor = true;
            // 
            // chkLNegative
            // 
            this.chkLNegative.AutoSize = true;
            this.chkLNegative.Location = new System.Drawing.Point(6, 19);
            this.chkLNegative.Name = "chkLNegative";
            this.chkLNegative.Size = new System.Drawing.Size(105, 17);
            this.chkLNegative.TabIndex = 2;
            this.chkLNegative.Text = "Lugol\'s Negative";
            this.chkLNegative.UseVisualStyleBackColor = true;
            // 
            // grpBorders
            // 
            this.grpBorders.Controls.Add(this.chkHeapedUp);
            this.grpBorders.Controls.Add(this.chkIndestinct);
            this.grpBorders.Controls.Add(this.chkDistinct);
            this.grpBorders.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.grpBorders.Location = new System.Drawing.Point(9, 237);
            this.grpBorders.Name = "grpBorders";
            this.grpBorders.Size = new System.Drawing.Size(117, 114);
            this.grpBorders.TabIndex = 20;
            this.grpBorders.TabStop = false;
            this.grpBorders.Text = "Borders";
            // 
            // chkHeapedUp
            // 
            this.chkHeapedUp.AutoSize = true;
            this.chkHeapedUp.Location = new System.Drawing.Point(6, 65);
            this.chkHeapedUp.Name = "chkHeapedUp";
            this.chkHeapedUp.Size = new System.Drawing.Size(81, 17);
            this.chkHeapedUp.TabIndex = 4;
            this.chkHeapedUp.Text = "Heaped Up";
            this.chkHeapedUp.UseVisualStyleBackColor = true;
            // 
            // chkIndestinct
            // 
            this.chkIndestinct.AutoSize = true;
            this.chkIndestinct.Location = new System.Drawing.Point(6, 42);
            this.chkIndestinct.Name = "chkIndestinct";
            this.chkIndestinct.Size = new System.Drawing.Size(68, 17);
            this.chkIndestinct.TabIndex = 3;
            this.chkIndestinct.Text = "Indistinct";
            this.chkIndestinct.UseVisualStyleBackColor = true;
            // 
            // chkDistinct
            // 
            this.chkDistinct.AutoSize = true;
            this.chkDistinct.Location = new System.Drawing.Point(6, 19);
            this.chkDistinct.Name = "chkDistinct";
            this.chkDistinct.Size = new System.Drawing.Size(61, 17);
            this.chkDistinct.TabIndex = 2;
            this.chkDistinct.Text = "Distinct";
            this.chkDistinct.UseVisualStyleBackColor = true;
            // 
            // grpMetaplastic
            // 
            this.grpMetaplastic.Controls.Add(this.chkEpithHoneycomb);
            this.grpMetaplastic.Controls.Add(this.chkLacyMetaplasia);
            this.grpMetaplastic.Controls.Add(this.chkAClustGlands);
            this.grpMetaplastic.Controls.Add(this.chkAMetaplasia);
            this.grpMetaplastic.Controls.Add(this.chkNormSquamMetaplasia);
            this.grpMetaplastic.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.grpMetaplastic.Location = new System.Drawing.Point(290, 26);
            this.grpMetaplastic.Name = "grpMetaplastic";
            this.grpMetaplastic.Size = new System.Drawing.Size(184, 205);
            this.grpMetaplastic.TabIndex = 19;
            this.grpMetaplastic.TabStop = false;
            this.grpMetaplastic.Text = "Metaplastic";
            // 
            // chkEpithHoneycomb
            // 
            this.chkEpithHoneycomb.AutoSize = true;
            this.chkEpithHoneycomb.Location = new System.Drawing.Point(6, 111);
            this.chkEpithHoneycomb.Name = "chkEpithHoneycomb";
            this.chkEpithHoneycomb.Size = new System.Drawing.Size(142, 17);
            this.chkEpithHoneycomb.TabIndex = 6;
            this.chkEpithHoneycomb.Text = "Epithelial Honeycombing";
            this.chkEpithHoneycomb.UseVisualStyleBackColor = true;
            // 
            // chkLacyMetaplasia
            // 
            this.chkLacyMetaplasia.AutoSize = true;
            this.chkLacyMetaplasia.Location = new System.Drawing.Point(6, 88);
            this.chkLacyMetaplasia.Name = "chkLacyMetaplasia";
            this.chkLacyMetaplasia.Size = new System.Drawing.Size(103, 17);
            this.chkLacyMetaplasia.TabIndex = 5;
            this.chkLacyMetaplasia.Text = "Lacy Metaplasia";
            this.chkLacyMetaplasia.UseVisualStyleBackColor = true;
            // 
            // chkAClustGlands
            // 
            this.chkAClustGlands.AutoSize = true;
            this.chkAClustGlands.Location = new System.Drawing.Point(6, 65);
            this.chkAClustGlands.Name = "chkAClustGlands";
            this.chkAClustGlands.Size = new System.Drawing.Size(146, 17);
            this.chkAClustGlands.TabIndex = 4;
            this.chkAClustGlands.Text = "Atypical Clustered Glands";
            this.chkAClustGlands.UseVisualStyleBackColor = true;
            // 
            // chkAMetaplasia
            // 
            this.chkAMetaplasia.AutoSize = true;
            this.chkAMetaplasia.Location = new System.Drawing.Point(6, 42);
            this.chkAMetaplasia.Name = "chkAMetaplasia";
            this.chkAMetaplasia.Size = new System.Drawing.Size(117, 17);
            this.chkAMetaplasia.TabIndex = 3;
            this.chkAMetaplasia.Text = "Atypical Metaplasia";
            this.chkAMetaplasia.UseVisualStyleBackColor = true;
            // 
            // chkNormSquamMetaplasia
            // 
            this.chkNormSquamMetaplasia.AutoSize = true;
            this.chkNormSquamMetaplasia.Location = new System.Drawing.Point(6, 19);
            this.chkNormSquamMetaplasia.Name = "chkNormSquamMetaplasia";
            this.chkNormSquamMetaplasia.Size = new System.Drawing.Size(166, 17);
            this.chkNormSquamMetaplasia.TabIndex = 2;
            this.chkNormSquamMetaplasia.Text = "Normal Squamous Metaplasia";
            this.chkNormSquamMetaplasia.UseVisualStyleBackColor = true;
            // 
            // grpValscularPatterns
            // 
            this.grpValscularPatterns.Controls.Add(this.chkFriable);
            this.grpValscularPatterns.Controls.Add(this.chkAbnormalVessels);
            this.grpValscularPatterns.Controls.Add(this.chkWartyVessels);
            this.grpValscularPatterns.Controls.Add(this.chkStriatedVessels);
            this.grpValscularPatterns.Controls.Add(this.chkMosaicPattern);
            this.grpValscularPatterns.Controls.Add(this.chkPunctuation);
            this.grpValscularPatterns.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.grpValscularPatterns.Location = new System.Drawing.Point(143, 26);
            this.grpValscularPatterns.Name = "grpValscularPatterns";
            this.grpValscularPatterns.Size = new System.Drawing.Size(141, 205);
            this.grpValscularPatterns.TabIndex = 18;
            this.grpValscularPatterns.TabStop = false;
            this.grpValscularPatterns.Text = "Vascular Patterns";
            // 
            // chkFriable
            // 
            this.chkFriable.AutoSize = true;
            this.chkFriable.Location = new System.Drawing.Point(6, 134);
            this.chkFriable.Name = "chkFriable";
            this.chkFriable.Size = new System.Drawing.Size(57, 17);
            this.chkFriable.TabIndex = 7;
            this.chkFriable.Text = "Friable";
            this.chkFriable.UseVisualStyleBackColor = true;
            // 
            // chkAbnormalVessels
            // 
            this.chkAbnormalVessels.AutoSize = true;
            this.chkAbnormalVessels.Location = new System.Drawing.Point(6, 111);
            this.chkAbnormalVessels.Name = "chkAbnormalVessels";
            this.chkAbnormalVessels.Size = new System.Drawing.Size(109, 17);
            this.chkAbnormalVessels.TabIndex = 6;
            this.chkAbnormalVessels.Text = "Abnormal Vessels";
            this.chkAbnormalVessels.UseVisualStyleBackColor = true;
            // 
            // chkWartyVessels
            // 
            this.chkWartyVessels.AutoSize = true;
            this.chkWartyVessels.Location = new System.Drawing.Point(6, 88);
            this.chkWartyVessels.Name = "chkWartyVessels";
            this.chkWartyVessels.Size = new System.Drawing.Size(93, 17);
            this.chkWartyVessels.TabIndex = 5;
            this.chkWartyVessels.Text = "Warty Vessels";
            this.chkWartyVessels.UseVisualStyleBackColor = true;
            // 
            // chkStriatedVessels
            // 
            this.chkStriatedVessels.AutoSize = true;
            this.chkStriatedVessels.Location = new System.Drawing.Point(6, 65);
            this.chkStriatedVessels.Name = "chkStriatedVessels";
            this.chkStriatedVessels.Size = new System.Drawing.Size(101, 17);
            this.chkStriatedVessels.TabIndex = 4;
            this.chkStriatedVessels.Text = "Striated Vessels";
            this.chkStriatedVessels.UseVisualStyleBackColor = true;
            // 
            // chkMosaicPattern
            // 
            this.chkMosaicPattern.AutoSize = true;
            this.chkMosaicPattern.Location = new System.Drawing.Point(6, 42);
            this.chkMosaicPattern.Name = "chkMosaicPattern";
            this.chkMosaicPattern.Size = new System.Drawing.Size(97, 17);
            this.chkMosaicPattern.TabIndex = 3;
            this.chkMosaicPattern.Text = "Mosaic Pattern";
            this.chkMosaicPattern.UseVisualStyleBackColor = true;
            // 
            // chkPunctuation
            // 
            this.chkPunctuation.AutoSize = true;
            this.chkPunctuation.Location = new System.Drawing.Point(6, 19);
            this.chkPunctuation.Name = "chkPunctuation";
            this.chkPunctuation.Size = new System.Drawing.Size(77, 17);
            this.chkPunctuation.TabIndex = 2;
            this.chkPunctuation.Text = "Punctation";
            this.chkPunctuation.UseVisualStyleBackColor = true;
            // 
            // grpContour
            // 
            this.grpContour.Controls.Add(this.chkUlcerated);
            this.grpContour.Controls.Add(this.chkMicroPapillae);
            this.grpContour.Controls.Add(this.chkWartyPapillae);
            this.grpContour.Controls.Add(this.chkGranular);
            this.grpContour.Controls.Add(this.chkThickened);
            this.grpContour.Controls.Add(this.chkVerrucous);
            this.grpContour.Controls.Add(this.chkRaised);
            this.grpContour.Controls.Add(this.chkFlat);
            this.grpContour.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.grpContour.Location = new System.Drawing.Point(9, 26);
            this.grpContour.Name = "grpContour";
            this.grpContour.Size = new System.Drawing.Size(128, 205);
            this.grpContour.TabIndex = 17;
            this.grpContour.TabStop = false;
            this.grpContour.Text = "Contour";
            // 
            // chkUlcerated
            // 
            this.chkUlcerated.AutoSize = true;
            this.chkUlcerated.Location = new System.Drawing.Point(6, 180);
            this.chkUlcerated.Name = "chkUlcerated";
            this.chkUlcerated.Size = new System.Drawing.Size(72, 17);
            this.chkUlcerated.TabIndex = 9;
            this.chkUlcerated.Text = "Ulcerated";
            this.chkUlcerated.UseVisualStyleBackColor = true;
            // 
            // chkMicroPapillae
            // 
            this.chkMicroPapillae.AutoSize = true;
            this.chkMicroPapillae.Location = new System.Drawing.Point(6, 157);
            this.chkMicroPapillae.Name = "chkMicroPapillae";
            this.chkMicroPapillae.Size = new System.Drawing.Size(88, 17);
            this.chkMicroPapillae.TabIndex = 8;
            this.chkMicroPapillae.Text = "Micropapillae";
            this.chkMicroPapillae.UseVisualStyleBackColor = true;
            // 
            // chkWartyPapillae
            // 
            this.chkWartyPapillae.AutoSize = true;
            this.chkWartyPapillae.Location = new System.Drawing.Point(6, 134);
            this.chkWartyPapillae.Name = "chkWartyPapillae";
            this.chkWartyPapillae.Size = new System.Drawing.Size(94, 17);
            this.chkWartyPapillae.TabIndex = 7;
            this.chkWartyPapillae.Text = "Warty Papillae";
            this.chkWartyPapillae.UseVisualStyleBackColor = true;
            // 
            // chkGranular
            // 
            this.chkGranular.AutoSize = true;
            this.chkGranular.Location = new System.Drawing.Point(6, 111);
            this.chkGranular.Name = "chkGranular";
            this.chkGranular.Size = new System.Drawing.Size(66, 17);
            this.chkGranular.TabIndex = 6;
            this.chkGranular.Text = "Granular";
            this.chkGranular.UseVisualStyleBackColor = true;
            // 
            // chkThickened
            // 
            this.chkThickened.AutoSize = true;
            this.chkThickened.Location = new System.Drawing.Point(6, 88);
            this.chkThickened.Name = "chkThickened";
            this.chkThickened.Size = new System.Drawing.Size(77, 17);
            this.chkThickened.TabIndex = 5;
            this.chkThickened.Text = "Thickened";
            this.chkThickened.UseVisualStyleBackColor = true;
            // 
            // chkVerrucous
            // 
            this.chkVerrucous.AutoSize = true;
            this.chkVerrucous.Location = new System.Drawing.Point(6, 65);
            this.chkVerrucous.Name = "chkVerrucous";
            this.chkVerrucous.Size = new System.Drawing.Size(74, 17);
            this.chkVerrucous.TabIndex = 4;
            this.chkVerrucous.Text = "Verrucous";
            this.chkVerrucous.UseVisualStyleBackColor = true;
            // 
            // chkRaised
            // 
            this.chkRaised.AutoSize = true;
            this.chkRaised.Location = new System.Drawing.Point(6, 42);
            this.chkRaised.Name = "chkRaised";
            this.chkRaised.Size = new System.Drawing.Size(59, 17);
            this.chkRaised.TabIndex = 3;
            this.chkRaised.Text = "Raised";
            this.chkRaised.UseVisualStyleBackColor = true;
            // 
            // chkFlat
            // 
            this.chkFlat.AutoSize = true;
            this.chkFlat.Location = new System.Drawing.Point(6, 19);
            this.chkFlat.Name = "chkFlat";
            this.chkFlat.Size = new System.Drawing.Size(43, 17);
            this.chkFlat.TabIndex = 2;
            this.chkFlat.Text = "Flat";
            this.chkFlat.UseVisualStyleBackColor = true;
            // 
            // grpInTreatmentArm
            // 
            this.grpInTreatmentArm.Controls.Add(this.comboBox1);
            this.grpInTreatmentArm.Controls.Add(this.label2);
            this.grpInTreatmentArm.Controls.Add(this.mtxttrdate);
            this.grpInTreatmentArm.Controls.Add(this.label1);
            this.grpInTreatmentArm.Controls.Add(this.GroupBox28);
            this.grpInTreatmentArm.Controls.Add(this.rbTreatmentArmTreatedNo);
            this.grpInTreatmentArm.Controls.Add(this.rbTreatmentArmTreatedYes);
            this.grpInTreatmentArm.Location = new System.Drawing.Point(3, 109);
            this.grpInTreatmentArm.Name = "grpInTreatmentArm";
            this.grpInTreatmentArm.Size = new System.Drawing.Size(478, 104);
            this.grpInTreatmentArm.TabIndex = 31;
            this.grpInTreatmentArm.TabStop = false;
            this.grpInTreatmentArm.Text = "Treated?";
            // 
            // comboBox1
            // 
            this.comboBox1.FormattingEnabled = true;
            this.comboBox1.Location = new System.Drawing.Point(328, 25);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new System.Drawing.Size(121, 21);
            this.comboBox1.TabIndex = 42;
            this.comboBox1.KeyUp += new System.Windows.Forms.KeyEventHandler(this.comboBox1_KeyUp);
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(342, 11);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(91, 13);
            this.label2.TabIndex = 41;
            this.label2.Text = "Treatment Result:";
            // 
            // mtxttrdate
            // 
            this.mtxttrdate.Checked = false;
            this.mtxttrdate.CustomFormat = "M/d/yyyy";
            this.mtxttrdate.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.mtxttrdate.Location = new System.Drawing.Point(168, 25);
            this.mtxttrdate.Name = "mtxttrdate";
            this.mtxttrdate.Size = new System.Drawing.Size(110, 20);
            this.mtxttrdate.TabIndex = 40;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(181, 11);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(84, 13);
            this.label1.TabIndex = 39;
            this.label1.Text = "Treatment Date:";
            // 
            // GroupBox28
            // 
            this.GroupBox28.Controls.Add(this.txtNotTreated);
            this.GroupBox28.Location = new System.Drawing.Point(6, 42);
            this.GroupBox28.Name = "GroupBox28";
            this.GroupBox28.Size = new System.Drawing.Size(465, 57);
            this.GroupBox28.TabIndex = 38;
            this.GroupBox28.TabStop = false;
            this.GroupBox28.Text = "Additional Information";
            // 
            // txtNotTreated
            // 
            this.txtNotTreated.Location = new System.Drawing.Point(6, 19);
            this.txtNotTreated.Name = "txtNotTreated";
            this.txtNotTreated.Size = new System.Drawing.Size(453, 33);
            this.txtNotTreated.TabIndex = 5;
            this.txtNotTreated.Text = "";
            // 
            // rbTreatmentArmTreatedNo
            // 
            this.rbTreatmentArmTreatedNo.AutoSize = true;
            this.rbTreatmentArmTreatedNo.Location = new System.Drawing.Point(74, 19);
            this.rbTreatmentArmTreatedNo.Name = "rbTreatmentArmTreatedNo";
            this.rbTreatmentArmTreatedNo.Size = new System.Drawing.Size(39, 17);
            this.rbTreatmentArmTreatedNo.TabIndex = 1;
            this.rbTreatmentArmTreatedNo.TabStop = true;
            this.rbTreatmentArmTreatedNo.Text = "No";
            this.rbTreatmentArmTreatedNo.UseVisualStyleBackColor = true;
            this.rbTreatmentArmTreatedNo.CheckedChanged += new System.EventHandler(this.rbTreatmentArmTreatedNo_CheckedChanged);
            // 
            // rbTreatmentArmTreatedYes
            // 
            this.rbTreatmentArmTreatedYes.AutoSize = true;
            this.rbTreatmentArmTreatedYes.Location = new System.Drawing.Point(6, 19);
            this.rbTreatmentArmTreatedYes.Name = "rbTreatmentArmTreatedYes";
            this.rbTreatmentArmTreatedYes.Size = new System.Drawing.Size(43, 17);
            this.rbTreatmentArmTreatedYes.TabIndex = 0;
            this.rbTreatmentArmTreatedYes.TabStop = true;
            this.rbTreatmentArmTreatedYes.Text = "Yes";
            this.rbTreatmentArmTreatedYes.UseVisualStyleBackColor = true;
            this.rbTreatmentArmTreatedYes.CheckedChanged += new System.EventHandler(this.rbTreatmentArmTreatedYes_CheckedChanged);
            // 
            // grpClinicalImpressions
            // 
            this.grpClinicalImpressions.Controls.Add(this.checkBox18);
            this.grpClinicalImpressions.Controls.Add(this.checkBox17);
            this.grpClinicalImpressions.Controls.Add(this.checkBox15);
            this.grpClinicalImpressions.Controls.Add(this.chkICancer);
            this.grpClinicalImpressions.Controls.Add(this.chkIHSIL);
            this.grpClinicalImpressions.Controls.Add(this.chkILSIL);
            this.grpClinicalImpressions.Controls.Add(this.chkIAtypia);
            this.grpClinicalImpressions.Controls.Add(this.chkINormal);
            this.grpClinicalImpressions.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.grpClinicalImpressions.Location = new System.Drawing.Point(3, 338);
            this.grpClinicalImpressions.Name = "grpClinicalImpressions";
            this.grpClinicalImpressions.Size = new System.Drawing.Size(478, 71);
            this.grpClinicalImpressions.TabIndex = 30;
            this.grpClinicalImpressions.TabStop = false;
            this.grpClinicalImpressions.Text = "Clinical Impressions";
            // 
            // checkBox18
            // 
            this.checkBox18.AutoSize = true;
            this.checkBox18.Location = new System.Drawing.Point(302, 19);
            this.checkBox18.Name = "checkBox18";
            this.checkBox18.Size = new System.Drawing.Size(155, 17);
            this.checkBox18.TabIndex = 14;
            this.checkBox18.Text = "Cannot r/o invasive cancer";
            this.checkBox18.UseVisualStyleBackColor = true;
            // 
            // checkBox17
            // 
            this.checkBox17.AutoSize = true;
            this.checkBox17.Location = new System.Drawing.Point(226, 19);
            this.checkBox17.Name = "checkBox17";
            this.checkBox17.Size = new System.Drawing.Size(59, 17);
            this.checkBox17.TabIndex = 13;
            this.checkBox17.Text = "Benign";
            this.checkBox17.UseVisualStyleBackColor = true;
            // 
            // checkBox15
            // 
            this.checkBox15.AutoSize = true;
            this.checkBox15.Location = new System.Drawing.Point(150, 42);
            this.checkBox15.Name = "checkBox15";
            this.checkBox15.Size = new System.Drawing.Size(52, 17);
            this.checkBox15.TabIndex = 12;
            this.checkBox15.Text = "Other";
            this.checkBox15.UseVisualStyleBackColor = true;
            // 
            // chkICancer
            // 
            this.chkICancer.AutoSize = true;
            this.chkICancer.Location = new System.Drawing.Point(150, 19);
            this.chkICancer.Name = "chkICancer";
            this.chkICancer.Size = new System.Drawing.Size(60, 17);
            this.chkICancer.TabIndex = 11;
            this.chkICancer.Text = "Cancer";
            this.chkICancer.UseVisualStyleBackColor = true;
            // 
            // chkIHSIL
            // 
            this.chkIHSIL.AutoSize = true;
            this.chkIHSIL.Location = new System.Drawing.Point(87, 42);
            this.chkIHSIL.Name = "chkIHSIL";
            this.chkIHSIL.Size = new System.Drawing.Size(50, 17);
            this.chkIHSIL.TabIndex = 10;
            this.chkIHSIL.Text = "HSIL";
            this.chkIHSIL.UseVisualStyleBackColor = true;
            // 
            // chkILSIL
            // 
            this.chkILSIL.AutoSize = true;
            this.chkILSIL.Location = new System.Drawing.Point(87, 19);
            this.chkILSIL.Name = "chkILSIL";
            this.chkILSIL.Size = new System.Drawing.Size(48, 17);
            this.chkILSIL.TabIndex = 9;
            this.chkILSIL.Text = "LSIL";
            this.chkILSIL.UseVisualStyleBackColor = true;
            // 
            // chkIAtypia
            // 
            this.chkIAtypia.AutoSize = true;
            this.chkIAtypia.Location = new System.Drawing.Point(6, 42);
            this.chkIAtypia.Name = "chkIAtypia";
            this.chkIAtypia.Size = new System.Drawing.Size(55, 17);
            this.chkIAtypia.TabIndex = 8;
            this.chkIAtypia.Text = "Atypia";
            this.chkIAtypia.UseVisualStyleBackColor = true;
            // 
            // chkINormal
            // 
            this.chkINormal.AutoSize = true;
            this.chkINormal.Location = new System.Drawing.Point(6, 19);
            this.chkINormal.Name = "chkINormal";
            this.chkINormal.Size = new System.Drawing.Size(59, 17);
            this.chkINormal.TabIndex = 7;
            this.chkINormal.Text = "Normal";
            this.chkINormal.UseVisualStyleBackColor = true;
            // 
            // grpSummary
            // 
            this.grpSummary.Controls.Add(this.txtSummary);
            this.grpSummary.Location = new System.Drawing.Point(3, 857);
            this.grpSummary.Name = "grpSummary";
            this.grpSummary.Size = new System.Drawing.Size(478, 81);
            this.grpSummary.TabIndex = 29;
            this.grpSummary.TabStop = false;
            this.grpSummary.Text = "Summary";
            // 
            // txtSummary
            // 
            this.txtSummary.Location = new System.Drawing.Point(6, 19);
            this.txtSummary.Name = "txtSummary";
            this.txtSummary.ReadOnly = true;
            this.txtSummary.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical;
            this.txtSummary.Size = new System.Drawing.Size(466, 55);
            this.txtSummary.TabIndex = 0;
            this.txtSummary.Text = "";
            // 
            // grpAddtnl
            // 
            this.grpAddtnl.Controls.Add(this.txtAdditional);
            this.grpAddtnl.Location = new System.Drawing.Point(3, 779);
            this.grpAddtnl.Name = "grpAddtnl";
            this.grpAddtnl.Size = new System.Drawing.Size(478, 72);
            this.grpAddtnl.TabIndex = 28;
            this.grpAddtnl.TabStop = false;
            this.grpAddtnl.Text = "Additional Description";
            // 
            // txtAdditional
            // 
            this.txtAdditional.Location = new System.Drawing.Point(6, 19);
            this.txtAdditional.Name = "txtAdditional";
            this.txtAdditional.Size = new System.Drawing.Size(466, 47);
            this.txtAdditional.TabIndex = 0;
            this.txtAdditional.Text = "";
            // 
            // groupBox8
            // 
            this.groupBox8.Controls.Add(this.txtMarkerLabel);
            this.groupBox8.Location = new System.Drawing.Point(3, 3);
            this.groupBox8.Name = "groupBox8";
            this.groupBox8.Size = new System.Drawing.Size(478, 49);
            this.groupBox8.TabIndex = 27;
            this.groupBox8.TabStop = false;
            this.groupBox8.Text = "Lesion ID";
            // 
            // txtMarkerLabel
            // 
            this.txtMarkerLabel.Location = new System.Drawing.Point(6, 19);
            this.txtMarkerLabel.Name = "txtMarkerLabel";
            this.txtMarkerLabel.Size = new System.Drawing.Size(466, 20);
            this.txtMarkerLabel.TabIndex = 0;
            // 
            // frmLesionPopup
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(526, 617);
            this.Controls.Add(this.panel1);
            this.Controls.Add(this.btnAddBiopsyTop);
            this.Controls.Add(this.btnOKTop);
            this.Controls.Add(this.btnCancelTop);
            this.Name = "frmLesionPopup";
            this.Text = "Clinical Descriptors";
            this.Load += new System.EventHandler(this.frmLesionPopup_Load);
            this.Resize += new System.EventHandler(this.frmLesionPopup_Resize);
            this.panel1.ResumeLayout(false);
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.grpPosition.ResumeLayout(false);
            this.grpPosition.PerformLayout();
            this.grpOctant.ResumeLayout(false);
            this.grpOctant.PerformLayout();
            this.eGrpExtraCharacteristicts.ResumeLayout(false);
            this.grpColor.ResumeLayout(false);
            this.grpColor.PerformLayout();
            this.grpLugols.ResumeLayout(false);
            this.grpLugols.PerformLayout();
            this.grpBorders.ResumeLayout(false);
            this.grpBorders.PerformLayout();
            this.grpMetaplastic.ResumeLayout(false);
            this.grpMetaplastic.PerformLayout();
            this.grpValscularPatterns.ResumeLayout(false);
            this.grpValscularPatterns.PerformLayout();
            this.grpContour.ResumeLayout(false);
            this.grpContour.PerformLayout();
            this.grpInTreatmentArm.ResumeLayout(false);
            this.grpInTreatmentArm.PerformLayout();
            this.GroupBox28.ResumeLayout(false);
            this.grpClinicalImpressions.ResumeLayout(false);
            this.grpClinicalImpressions.PerformLayout();
            this.grpSummary.ResumeLayout(false);
            this.grpAddtnl.ResumeLayout(false);
            this.groupBox8.ResumeLayout(false);
            this.groupBox8.PerformLayout();
            this.ResumeLayout(false);

        }

        public SOAnnotationChart.MarkerAnnotation MarkerAnnotation = null;
        private string _OrigDescriptor = "";
        private string _OrigAdditionalDescriptor = "";
        private List<SOAnnotationChart.SummaryNameValuePair> _OrigNVPairList = null;
        private Button btnAddBiopsyTop;
        private Button btnOKTop;
        private Button btnCancelTop;
        private Panel panel1;
        private GroupBox grpPosition;
        private CheckBox checkBox4;
        private CheckBox checkBox10;
        private CheckBox checkBox11;
        private CheckBox checkBox13;
        private CheckBox checkBox14;
        private CheckBox checkBox16;
        private GroupBox grpOctant;
        private CheckBox checkBox9;
        private CheckBox checkBox3;
        private CheckBox checkBox2;
        private CheckBox checkBox1;
        private CheckBox checkBox5;
        private CheckBox checkBox6;
        private CheckBox checkBox7;
        private CheckBox checkBox8;
        private ExpandableGroupboxLibrary.ExpandableGroupboxControl eGrpExtraCharacteristicts;
        private GroupBox grpColor;
        private CheckBox chkErythematous;
        private CheckBox chkHyperpigmented;
        private CheckBox chkLeukoplakic;
        private CheckBox chkAcetowhite;
        private GroupBox grpLugols;
        private CheckBox chkLStainNotDone;
        private CheckBox chkLPositive;
        private CheckBox chkLPartial;
        private CheckBox chkLNegative;
        private GroupBox grpBorders;
        private CheckBox chkHeapedUp;
        private CheckBox chkIndestinct;
        private CheckBox chkDistinct;
        private GroupBox grpMetaplastic;
        private CheckBox chkEpithHoneycomb;
        private CheckBox chkLacyMetaplasia;
        private CheckBox chkAClustGlands;
        private CheckBox chkAMetaplasia;
        private CheckBox chkNormSquamMetaplasia;
        private GroupBox grpValscularPatterns;
        private CheckBox chkFriable;
        private CheckBox chkAbnormalVessels;
        private CheckBox chkWartyVessels;
        private CheckBox chkStriatedVessels;
        private CheckBox chkMosaicPattern;
        private CheckBox chkPunctuation;
        private GroupBox grpContour;
        private CheckBox chkUlcerated;
        private CheckBox chkMicroPapillae;
        private CheckBox chkWartyPapillae;
        private CheckBox chkGranular;
        private CheckBox chkThickened;
        private CheckBox chkVerrucous;
        private CheckBox chkRaised;
        private CheckBox chkFlat;
        private GroupBox grpInTreatmentArm;
        internal GroupBox GroupBox28;
        internal RichTextBox txtNotTreated;
        private RadioButton rbTreatmentArmTreatedNo;
        private RadioButton rbTreatmentArmTreatedYes;
        private GroupBox grpClinicalImpressions;
        private CheckBox checkBox18;
        private CheckBox checkBox17;
        private CheckBox checkBox15;
        private CheckBox chkICancer;
        private CheckBox chkIHSIL;
        private CheckBox chkILSIL;
        private CheckBox chkIAtypia;
        private CheckBox chkINormal;
        private GroupBox grpSummary;
        private RichTextBox txtSummary;
        private GroupBox grpAddtnl;
        private RichTextBox txtAdditional;
        private GroupBox groupBox8;
        private TextBox txtMarkerLabel;
        internal GroupBox groupBox1;
        private TextBox txtIndexLesionNumber;
        private Label label1;
        internal DateTimePicker mtxttrdate;
        private Label label2;
        private ComboBox comboBox1;
        #endregion
        private CheckBox checkBox12;
    }
}
