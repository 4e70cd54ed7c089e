Partial Class frmASFORMIVATA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmASFORMIVATA))
        Me.btnCancelTop = New System.Windows.Forms.Button()
        Me.btnOKTop = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox44 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ddlExaminer1 = New System.Windows.Forms.ComboBox()
        Me.rbVisitC = New System.Windows.Forms.RadioButton()
        Me.rbVisitB = New System.Windows.Forms.RadioButton()
        Me.rbVisitA = New System.Windows.Forms.RadioButton()
        Me.lblVisitNumber = New System.Windows.Forms.Label()
        Me.txtVisitNumber = New System.Windows.Forms.TextBox()
        Me.mtxtdate = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtstudyid = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox34 = New System.Windows.Forms.GroupBox()
        Me.btnManagementPlan = New System.Windows.Forms.Button()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.txtpasum = New System.Windows.Forms.RichTextBox()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.rbpaabn = New System.Windows.Forms.RadioButton()
        Me.rbpaaby = New System.Windows.Forms.RadioButton()
        Me.txtpaab = New System.Windows.Forms.RichTextBox()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.rbpacn = New System.Windows.Forms.RadioButton()
        Me.rbpacy = New System.Windows.Forms.RadioButton()
        Me.txtpac = New System.Windows.Forms.RichTextBox()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.rbpatn = New System.Windows.Forms.RadioButton()
        Me.rbpaty = New System.Windows.Forms.RadioButton()
        Me.txtpat = New System.Windows.Forms.RichTextBox()
        Me.GroupBox39 = New System.Windows.Forms.GroupBox()
        Me.rbpahan = New System.Windows.Forms.RadioButton()
        Me.rbpahay = New System.Windows.Forms.RadioButton()
        Me.txtpaha = New System.Windows.Forms.RichTextBox()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.rbpaaan = New System.Windows.Forms.RadioButton()
        Me.rbpaaay = New System.Windows.Forms.RadioButton()
        Me.txtpaaa = New System.Windows.Forms.RichTextBox()
        Me.GroupBox41 = New System.Windows.Forms.GroupBox()
        Me.txtpaac = New System.Windows.Forms.RichTextBox()
        Me.rbpaacn = New System.Windows.Forms.RadioButton()
        Me.rbpaacy = New System.Windows.Forms.RadioButton()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.rbcondn = New System.Windows.Forms.RadioButton()
        Me.rbcondy = New System.Windows.Forms.RadioButton()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.txtpiwhy = New System.Windows.Forms.RichTextBox()
        Me.rbpin = New System.Windows.Forms.RadioButton()
        Me.rbpiy = New System.Windows.Forms.RadioButton()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbcsbpna = New System.Windows.Forms.RadioButton()
        Me.rbcsbpn = New System.Windows.Forms.RadioButton()
        Me.rbcsbpy = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rbcssfcn = New System.Windows.Forms.RadioButton()
        Me.rbcssfcy = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.GroupBox43 = New System.Windows.Forms.GroupBox()
        Me.txtoafih = New System.Windows.Forms.RichTextBox()
        Me.cboafihp = New System.Windows.Forms.RadioButton()
        Me.cboafihi = New System.Windows.Forms.RadioButton()
        Me.cboafih = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtosfoth = New System.Windows.Forms.RichTextBox()
        Me.rbosfothp = New System.Windows.Forms.RadioButton()
        Me.rbosfothi = New System.Windows.Forms.RadioButton()
        Me.cbosfoth = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtosfexc = New System.Windows.Forms.RichTextBox()
        Me.rbosfexcp = New System.Windows.Forms.RadioButton()
        Me.rbosfexci = New System.Windows.Forms.RadioButton()
        Me.cbosfexc = New System.Windows.Forms.CheckBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.txtosfhsv = New System.Windows.Forms.RichTextBox()
        Me.rbosfhsvp = New System.Windows.Forms.RadioButton()
        Me.rbosfhsvi = New System.Windows.Forms.RadioButton()
        Me.cbosfhsv = New System.Windows.Forms.CheckBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.txtosfsc = New System.Windows.Forms.RichTextBox()
        Me.rbosfscp = New System.Windows.Forms.RadioButton()
        Me.rbosfsci = New System.Windows.Forms.RadioButton()
        Me.cbosfsc = New System.Windows.Forms.CheckBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.txtosffis = New System.Windows.Forms.RichTextBox()
        Me.rbosffisp = New System.Windows.Forms.RadioButton()
        Me.rbosffisi = New System.Windows.Forms.RadioButton()
        Me.cbosffis = New System.Windows.Forms.CheckBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.txtosffi = New System.Windows.Forms.RichTextBox()
        Me.rbosffip = New System.Windows.Forms.RadioButton()
        Me.rbosffii = New System.Windows.Forms.RadioButton()
        Me.cbosffi = New System.Windows.Forms.CheckBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.txtosfhem = New System.Windows.Forms.RichTextBox()
        Me.rbosfhemp = New System.Windows.Forms.RadioButton()
        Me.rbosfhemi = New System.Windows.Forms.RadioButton()
        Me.cbosfhem = New System.Windows.Forms.CheckBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.txtosfinf = New System.Windows.Forms.RichTextBox()
        Me.rbosfinfp = New System.Windows.Forms.RadioButton()
        Me.rbosfinfi = New System.Windows.Forms.RadioButton()
        Me.cbosfinf = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.txtosfble = New System.Windows.Forms.RichTextBox()
        Me.rbosfblep = New System.Windows.Forms.RadioButton()
        Me.rbosfblei = New System.Windows.Forms.RadioButton()
        Me.chosfble = New System.Windows.Forms.CheckBox()
        Me.rbosfn = New System.Windows.Forms.RadioButton()
        Me.rbosfy = New System.Windows.Forms.RadioButton()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.cbhraaoth = New System.Windows.Forms.CheckBox()
        Me.cbhraapro = New System.Windows.Forms.CheckBox()
        Me.cbhraable = New System.Windows.Forms.CheckBox()
        Me.cbhraaputt = New System.Windows.Forms.CheckBox()
        Me.cbhraasto = New System.Windows.Forms.CheckBox()
        Me.cbhraadif = New System.Windows.Forms.CheckBox()
        Me.cbhraahem = New System.Windows.Forms.CheckBox()
        Me.cbhraasw = New System.Windows.Forms.CheckBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.txthraaoth = New System.Windows.Forms.RichTextBox()
        Me.rbhraan = New System.Windows.Forms.RadioButton()
        Me.rbhraay = New System.Windows.Forms.RadioButton()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.btnLesions = New System.Windows.Forms.Button()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.ddlPregTestType = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddlPregPerfBy = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.mtxtpregtmperf = New System.Windows.Forms.DateTimePicker()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.rbpregri = New System.Windows.Forms.RadioButton()
        Me.rbpregrp = New System.Windows.Forms.RadioButton()
        Me.rbpregrn = New System.Windows.Forms.RadioButton()
        Me.rbpregna = New System.Windows.Forms.RadioButton()
        Me.rbpregy = New System.Windows.Forms.RadioButton()
        Me.rbpregn = New System.Windows.Forms.RadioButton()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.rbinndnc = New System.Windows.Forms.RadioButton()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.txtinnoth = New System.Windows.Forms.RichTextBox()
        Me.rbinnn = New System.Windows.Forms.RadioButton()
        Me.rbinny = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.txtdnfpod = New System.Windows.Forms.RichTextBox()
        Me.chdnfpod = New System.Windows.Forms.CheckBox()
        Me.chdnhm = New System.Windows.Forms.CheckBox()
        Me.chdngran = New System.Windows.Forms.CheckBox()
        Me.rbdnna = New System.Windows.Forms.RadioButton()
        Me.chdnother = New System.Windows.Forms.CheckBox()
        Me.chdnpabn = New System.Windows.Forms.CheckBox()
        Me.chdnsfc = New System.Windows.Forms.CheckBox()
        Me.chdnthick = New System.Windows.Forms.CheckBox()
        Me.chdnulcfis = New System.Windows.Forms.CheckBox()
        Me.chdnwn = New System.Windows.Forms.CheckBox()
        Me.chdnindur = New System.Windows.Forms.CheckBox()
        Me.chdnap = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.txtdnother = New System.Windows.Forms.RichTextBox()
        Me.rbdnn = New System.Windows.Forms.RadioButton()
        Me.rbdny = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbaspna = New System.Windows.Forms.RadioButton()
        Me.chaspother = New System.Windows.Forms.CheckBox()
        Me.chasppdras = New System.Windows.Forms.CheckBox()
        Me.chasppdbm = New System.Windows.Forms.CheckBox()
        Me.chasplure = New System.Windows.Forms.CheckBox()
        Me.chaspbleed = New System.Windows.Forms.CheckBox()
        Me.chaspitch = New System.Windows.Forms.CheckBox()
        Me.chaspirrit = New System.Windows.Forms.CheckBox()
        Me.chasppord = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtaspoth = New System.Windows.Forms.RichTextBox()
        Me.rbaspn = New System.Windows.Forms.RadioButton()
        Me.rbaspy = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbrhpvvn = New System.Windows.Forms.RadioButton()
        Me.rbrhpvvy = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbrtyhsiln = New System.Windows.Forms.RadioButton()
        Me.rbrtyhsily = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtrtnhsil = New System.Windows.Forms.RichTextBox()
        Me.rbrtnhsiln = New System.Windows.Forms.RadioButton()
        Me.rbrtnhsily = New System.Windows.Forms.RadioButton()
        Me.Panel1.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        'btnCancelTop
        Me.btnCancelTop.Location = New System.Drawing.Point(15, 12)
        Me.btnCancelTop.Name = "btnCancelTop"
        Me.btnCancelTop.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelTop.TabIndex = 103
        Me.btnCancelTop.Text = "Cancel"
        Me.btnCancelTop.UseVisualStyleBackColor = True
        'btnOKTop
        Me.btnOKTop.Location = New System.Drawing.Point(582, 12)
        Me.btnOKTop.Name = "btnOKTop"
        Me.btnOKTop.Size = New System.Drawing.Size(75, 23)
        Me.btnOKTop.TabIndex = 102
        Me.btnOKTop.Text = "OK"
        Me.btnOKTop.UseVisualStyleBackColor = True
        'Panel1
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.GroupBox44)
        Me.Panel1.Controls.Add(Me.GroupBox34)
        Me.Panel1.Controls.Add(Me.GroupBox32)
        Me.Panel1.Controls.Add(Me.GroupBox31)
        Me.Panel1.Controls.Add(Me.GroupBox29)
        Me.Panel1.Controls.Add(Me.GroupBox28)
        Me.Panel1.Controls.Add(Me.GroupBox18)
        Me.Panel1.Controls.Add(Me.GroupBox16)
        Me.Panel1.Controls.Add(Me.GroupBox27)
        Me.Panel1.Controls.Add(Me.GroupBox24)
        Me.Panel1.Controls.Add(Me.GroupBox12)
        Me.Panel1.Controls.Add(Me.GroupBox9)
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(12, 41)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(670, 638)
        Me.Panel1.TabIndex = 104
        'GroupBox44
        Me.GroupBox44.Controls.Add(Me.Label19)
        Me.GroupBox44.Controls.Add(Me.ddlExaminer1)
        Me.GroupBox44.Controls.Add(Me.rbVisitC)
        Me.GroupBox44.Controls.Add(Me.rbVisitB)
        Me.GroupBox44.Controls.Add(Me.rbVisitA)
        Me.GroupBox44.Controls.Add(Me.lblVisitNumber)
        Me.GroupBox44.Controls.Add(Me.txtVisitNumber)
        Me.GroupBox44.Controls.Add(Me.mtxtdate)
        Me.GroupBox44.Controls.Add(Me.Label17)
        Me.GroupBox44.Controls.Add(Me.txtstudyid)
        Me.GroupBox44.Controls.Add(Me.Label18)
        Me.GroupBox44.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(643, 77)
        Me.GroupBox44.TabIndex = 178
        Me.GroupBox44.TabStop = False
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 52)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 13)
        Me.Label19.TabIndex = 70
        Me.Label19.Text = "Examiner:"
        'ddlExaminer1
        Me.ddlExaminer1.FormattingEnabled = True
        Me.ddlExaminer1.Location = New System.Drawing.Point(65, 49)
        Me.ddlExaminer1.Name = "ddlExaminer1"
        Me.ddlExaminer1.Size = New System.Drawing.Size(150, 21)
        Me.ddlExaminer1.TabIndex = 69
        'rbVisitC
        Me.rbVisitC.AutoSize = True
        Me.rbVisitC.Location = New System.Drawing.Point(605, 36)
        Me.rbVisitC.Name = "rbVisitC"
        Me.rbVisitC.Size = New System.Drawing.Size(32, 17)
        Me.rbVisitC.TabIndex = 7
        Me.rbVisitC.TabStop = True
        Me.rbVisitC.Text = "C"
        Me.rbVisitC.UseVisualStyleBackColor = True
        'rbVisitB
        Me.rbVisitB.AutoSize = True
        Me.rbVisitB.Location = New System.Drawing.Point(566, 36)
        Me.rbVisitB.Name = "rbVisitB"
        Me.rbVisitB.Size = New System.Drawing.Size(32, 17)
        Me.rbVisitB.TabIndex = 6
        Me.rbVisitB.TabStop = True
        Me.rbVisitB.Text = "B"
        Me.rbVisitB.UseVisualStyleBackColor = True
        'rbVisitA
        Me.rbVisitA.AutoSize = True
        Me.rbVisitA.Location = New System.Drawing.Point(526, 36)
        Me.rbVisitA.Name = "rbVisitA"
        Me.rbVisitA.Size = New System.Drawing.Size(32, 17)
        Me.rbVisitA.TabIndex = 5
        Me.rbVisitA.TabStop = True
        Me.rbVisitA.Text = "A"
        Me.rbVisitA.UseVisualStyleBackColor = True
        'lblVisitNumber
        Me.lblVisitNumber.AutoSize = True
        Me.lblVisitNumber.Location = New System.Drawing.Point(481, 13)
        Me.lblVisitNumber.Name = "lblVisitNumber"
        Me.lblVisitNumber.Size = New System.Drawing.Size(39, 13)
        Me.lblVisitNumber.TabIndex = 66
        Me.lblVisitNumber.Text = "Visit #:"
        'txtVisitNumber
        Me.txtVisitNumber.Location = New System.Drawing.Point(526, 10)
        Me.txtVisitNumber.Name = "txtVisitNumber"
        Me.txtVisitNumber.Size = New System.Drawing.Size(108, 20)
        Me.txtVisitNumber.TabIndex = 4
        'mtxtdate
        Me.mtxtdate.Checked = False
        Me.mtxtdate.CustomFormat = "M/d/yyyy"
        Me.mtxtdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mtxtdate.Location = New System.Drawing.Point(264, 23)
        Me.mtxtdate.Name = "mtxtdate"
        Me.mtxtdate.Size = New System.Drawing.Size(110, 20)
        Me.mtxtdate.TabIndex = 3
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 26)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 13)
        Me.Label17.TabIndex = 43
        Me.Label17.Text = "Study ID:"
        'txtstudyid
        Me.txtstudyid.Location = New System.Drawing.Point(65, 23)
        Me.txtstudyid.Name = "txtstudyid"
        Me.txtstudyid.Size = New System.Drawing.Size(150, 20)
        Me.txtstudyid.TabIndex = 2
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(223, 26)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(33, 13)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "Date:"
        'GroupBox34
        Me.GroupBox34.Controls.Add(Me.btnManagementPlan)
        Me.GroupBox34.Location = New System.Drawing.Point(4, 2777)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(641, 51)
        Me.GroupBox34.TabIndex = 193
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "14. Indicate the management plan based on this visit"
        'btnManagementPlan
        Me.btnManagementPlan.Location = New System.Drawing.Point(11, 19)
        Me.btnManagementPlan.Name = "btnManagementPlan"
        Me.btnManagementPlan.Size = New System.Drawing.Size(622, 23)
        Me.btnManagementPlan.TabIndex = 2
        Me.btnManagementPlan.Text = "Lesions / Cytology / Management Plan"
        Me.btnManagementPlan.UseVisualStyleBackColor = True
        'GroupBox32
        Me.GroupBox32.Controls.Add(Me.GroupBox33)
        Me.GroupBox32.Controls.Add(Me.GroupBox36)
        Me.GroupBox32.Controls.Add(Me.GroupBox37)
        Me.GroupBox32.Controls.Add(Me.GroupBox38)
        Me.GroupBox32.Controls.Add(Me.GroupBox39)
        Me.GroupBox32.Controls.Add(Me.GroupBox40)
        Me.GroupBox32.Controls.Add(Me.GroupBox41)
        Me.GroupBox32.Location = New System.Drawing.Point(4, 2301)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(641, 470)
        Me.GroupBox32.TabIndex = 192
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "13. Post-Ablation Treatment Summary (omit if no treatment performed at this visit)" & _
    ""
        'GroupBox33
        Me.GroupBox33.Controls.Add(Me.txtpasum)
        Me.GroupBox33.Location = New System.Drawing.Point(13, 400)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox33.TabIndex = 175
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Summary of ablation"
        'txtpasum
        Me.txtpasum.Location = New System.Drawing.Point(5, 19)
        Me.txtpasum.Name = "txtpasum"
        Me.txtpasum.Size = New System.Drawing.Size(609, 33)
        Me.txtpasum.TabIndex = 176
        Me.txtpasum.Text = ""
        'GroupBox36
        Me.GroupBox36.Controls.Add(Me.rbpaabn)
        Me.GroupBox36.Controls.Add(Me.rbpaaby)
        Me.GroupBox36.Controls.Add(Me.txtpaab)
        Me.GroupBox36.Location = New System.Drawing.Point(14, 333)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox36.TabIndex = 171
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Was an additional biopsy in RNALater collected before ablative treatment (not more" & _
    " than once each 6-month block if receiving ablative therapy)?"
        'rbpaabn
        Me.rbpaabn.AutoSize = True
        Me.rbpaabn.Location = New System.Drawing.Point(170, 38)
        Me.rbpaabn.Name = "rbpaabn"
        Me.rbpaabn.Size = New System.Drawing.Size(108, 17)
        Me.rbpaabn.TabIndex = 173
        Me.rbpaabn.TabStop = True
        Me.rbpaabn.Text = "No   (If No, why?)"
        Me.rbpaabn.UseVisualStyleBackColor = True
        'rbpaaby
        Me.rbpaaby.AutoSize = True
        Me.rbpaaby.Location = New System.Drawing.Point(6, 35)
        Me.rbpaaby.Name = "rbpaaby"
        Me.rbpaaby.Size = New System.Drawing.Size(43, 17)
        Me.rbpaaby.TabIndex = 172
        Me.rbpaaby.TabStop = True
        Me.rbpaaby.Text = "Yes"
        Me.rbpaaby.UseVisualStyleBackColor = True
        'txtpaab
        Me.txtpaab.Location = New System.Drawing.Point(285, 22)
        Me.txtpaab.Name = "txtpaab"
        Me.txtpaab.Size = New System.Drawing.Size(328, 33)
        Me.txtpaab.TabIndex = 174
        Me.txtpaab.Text = ""
        'GroupBox37
        Me.GroupBox37.Controls.Add(Me.rbpacn)
        Me.GroupBox37.Controls.Add(Me.rbpacy)
        Me.GroupBox37.Controls.Add(Me.txtpac)
        Me.GroupBox37.Location = New System.Drawing.Point(13, 259)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(622, 68)
        Me.GroupBox37.TabIndex = 167
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "Complications?   (If Yes, why? Complete Adverse Event Log if applicable)"
        'rbpacn
        Me.rbpacn.AutoSize = True
        Me.rbpacn.Location = New System.Drawing.Point(172, 30)
        Me.rbpacn.Name = "rbpacn"
        Me.rbpacn.Size = New System.Drawing.Size(39, 17)
        Me.rbpacn.TabIndex = 169
        Me.rbpacn.TabStop = True
        Me.rbpacn.Text = "No"
        Me.rbpacn.UseVisualStyleBackColor = True
        'rbpacy
        Me.rbpacy.Location = New System.Drawing.Point(6, 16)
        Me.rbpacy.Name = "rbpacy"
        Me.rbpacy.Size = New System.Drawing.Size(156, 45)
        Me.rbpacy.TabIndex = 168
        Me.rbpacy.TabStop = True
        Me.rbpacy.Text = "Yes"
        Me.rbpacy.UseVisualStyleBackColor = True
        'txtpac
        Me.txtpac.Location = New System.Drawing.Point(286, 23)
        Me.txtpac.Name = "txtpac"
        Me.txtpac.Size = New System.Drawing.Size(330, 33)
        Me.txtpac.TabIndex = 170
        Me.txtpac.Text = ""
        'GroupBox38
        Me.GroupBox38.Controls.Add(Me.rbpatn)
        Me.GroupBox38.Controls.Add(Me.rbpaty)
        Me.GroupBox38.Controls.Add(Me.txtpat)
        Me.GroupBox38.Location = New System.Drawing.Point(13, 199)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox38.TabIndex = 163
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "Tolerated exam/treatment without problems?"
        'rbpatn
        Me.rbpatn.AutoSize = True
        Me.rbpatn.Location = New System.Drawing.Point(172, 25)
        Me.rbpatn.Name = "rbpatn"
        Me.rbpatn.Size = New System.Drawing.Size(108, 17)
        Me.rbpatn.TabIndex = 165
        Me.rbpatn.TabStop = True
        Me.rbpatn.Text = "No   (If No, why?)"
        Me.rbpatn.UseVisualStyleBackColor = True
        'rbpaty
        Me.rbpaty.AutoSize = True
        Me.rbpaty.Location = New System.Drawing.Point(6, 25)
        Me.rbpaty.Name = "rbpaty"
        Me.rbpaty.Size = New System.Drawing.Size(43, 17)
        Me.rbpaty.TabIndex = 164
        Me.rbpaty.TabStop = True
        Me.rbpaty.Text = "Yes"
        Me.rbpaty.UseVisualStyleBackColor = True
        'txtpat
        Me.txtpat.Location = New System.Drawing.Point(286, 19)
        Me.txtpat.Name = "txtpat"
        Me.txtpat.Size = New System.Drawing.Size(330, 33)
        Me.txtpat.TabIndex = 166
        Me.txtpat.Text = ""
        'GroupBox39
        Me.GroupBox39.Controls.Add(Me.rbpahan)
        Me.GroupBox39.Controls.Add(Me.rbpahay)
        Me.GroupBox39.Controls.Add(Me.txtpaha)
        Me.GroupBox39.Location = New System.Drawing.Point(13, 139)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox39.TabIndex = 159
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Hemostasis achieved"
        'rbpahan
        Me.rbpahan.AutoSize = True
        Me.rbpahan.Location = New System.Drawing.Point(171, 25)
        Me.rbpahan.Name = "rbpahan"
        Me.rbpahan.Size = New System.Drawing.Size(108, 17)
        Me.rbpahan.TabIndex = 161
        Me.rbpahan.TabStop = True
        Me.rbpahan.Text = "No   (If No, why?)"
        Me.rbpahan.UseVisualStyleBackColor = True
        'rbpahay
        Me.rbpahay.AutoSize = True
        Me.rbpahay.Location = New System.Drawing.Point(6, 25)
        Me.rbpahay.Name = "rbpahay"
        Me.rbpahay.Size = New System.Drawing.Size(43, 17)
        Me.rbpahay.TabIndex = 160
        Me.rbpahay.TabStop = True
        Me.rbpahay.Text = "Yes"
        Me.rbpahay.UseVisualStyleBackColor = True
        'txtpaha
        Me.txtpaha.Location = New System.Drawing.Point(286, 19)
        Me.txtpaha.Name = "txtpaha"
        Me.txtpaha.Size = New System.Drawing.Size(328, 33)
        Me.txtpaha.TabIndex = 162
        Me.txtpaha.Text = ""
        'GroupBox40
        Me.GroupBox40.Controls.Add(Me.rbpaaan)
        Me.GroupBox40.Controls.Add(Me.rbpaaay)
        Me.GroupBox40.Controls.Add(Me.txtpaaa)
        Me.GroupBox40.Location = New System.Drawing.Point(13, 79)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox40.TabIndex = 155
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Adequate anesthesia?"
        'rbpaaan
        Me.rbpaaan.AutoSize = True
        Me.rbpaaan.Location = New System.Drawing.Point(171, 25)
        Me.rbpaaan.Name = "rbpaaan"
        Me.rbpaaan.Size = New System.Drawing.Size(108, 17)
        Me.rbpaaan.TabIndex = 157
        Me.rbpaaan.TabStop = True
        Me.rbpaaan.Text = "No   (If No, why?)"
        Me.rbpaaan.UseVisualStyleBackColor = True
        'rbpaaay
        Me.rbpaaay.AutoSize = True
        Me.rbpaaay.Location = New System.Drawing.Point(6, 25)
        Me.rbpaaay.Name = "rbpaaay"
        Me.rbpaaay.Size = New System.Drawing.Size(43, 17)
        Me.rbpaaay.TabIndex = 156
        Me.rbpaaay.TabStop = True
        Me.rbpaaay.Text = "Yes"
        Me.rbpaaay.UseVisualStyleBackColor = True
        'txtpaaa
        Me.txtpaaa.Location = New System.Drawing.Point(286, 19)
        Me.txtpaaa.Name = "txtpaaa"
        Me.txtpaaa.Size = New System.Drawing.Size(328, 33)
        Me.txtpaaa.TabIndex = 158
        Me.txtpaaa.Text = ""
        'GroupBox41
        Me.GroupBox41.Controls.Add(Me.txtpaac)
        Me.GroupBox41.Controls.Add(Me.rbpaacn)
        Me.GroupBox41.Controls.Add(Me.rbpaacy)
        Me.GroupBox41.Location = New System.Drawing.Point(13, 19)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox41.TabIndex = 151
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Ablation Complete?"
        'txtpaac
        Me.txtpaac.Location = New System.Drawing.Point(286, 19)
        Me.txtpaac.Name = "txtpaac"
        Me.txtpaac.Size = New System.Drawing.Size(330, 33)
        Me.txtpaac.TabIndex = 154
        Me.txtpaac.Text = ""
        'rbpaacn
        Me.rbpaacn.AutoSize = True
        Me.rbpaacn.Location = New System.Drawing.Point(172, 25)
        Me.rbpaacn.Name = "rbpaacn"
        Me.rbpaacn.Size = New System.Drawing.Size(108, 17)
        Me.rbpaacn.TabIndex = 153
        Me.rbpaacn.TabStop = True
        Me.rbpaacn.Text = "No   (If No, why?)"
        Me.rbpaacn.UseVisualStyleBackColor = True
        'rbpaacy
        Me.rbpaacy.AutoSize = True
        Me.rbpaacy.Location = New System.Drawing.Point(6, 25)
        Me.rbpaacy.Name = "rbpaacy"
        Me.rbpaacy.Size = New System.Drawing.Size(43, 17)
        Me.rbpaacy.TabIndex = 152
        Me.rbpaacy.TabStop = True
        Me.rbpaacy.Text = "Yes"
        Me.rbpaacy.UseVisualStyleBackColor = True
        'GroupBox31
        Me.GroupBox31.Controls.Add(Me.rbcondn)
        Me.GroupBox31.Controls.Add(Me.rbcondy)
        Me.GroupBox31.Location = New System.Drawing.Point(4, 2247)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(641, 48)
        Me.GroupBox31.TabIndex = 191
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "12. Were condyloma treated?"
        'rbcondn
        Me.rbcondn.AutoSize = True
        Me.rbcondn.Location = New System.Drawing.Point(252, 19)
        Me.rbcondn.Name = "rbcondn"
        Me.rbcondn.Size = New System.Drawing.Size(39, 17)
        Me.rbcondn.TabIndex = 149
        Me.rbcondn.TabStop = True
        Me.rbcondn.Text = "No"
        Me.rbcondn.UseVisualStyleBackColor = True
        'rbcondy
        Me.rbcondy.AutoSize = True
        Me.rbcondy.Location = New System.Drawing.Point(9, 19)
        Me.rbcondy.Name = "rbcondy"
        Me.rbcondy.Size = New System.Drawing.Size(234, 17)
        Me.rbcondy.TabIndex = 148
        Me.rbcondy.TabStop = True
        Me.rbcondy.Text = "Yes   (Complete Condyloma Treatment Form)"
        Me.rbcondy.UseVisualStyleBackColor = True
        'GroupBox29
        Me.GroupBox29.Controls.Add(Me.GroupBox30)
        Me.GroupBox29.Controls.Add(Me.rbpin)
        Me.GroupBox29.Controls.Add(Me.rbpiy)
        Me.GroupBox29.Location = New System.Drawing.Point(4, 2126)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(641, 115)
        Me.GroupBox29.TabIndex = 190
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "11. Was participant instructed to inform clinician if symptoms develop or worsen o" & _
    "r there is a perceived change in the lesions?"
        'GroupBox30
        Me.GroupBox30.Controls.Add(Me.txtpiwhy)
        Me.GroupBox30.Location = New System.Drawing.Point(6, 42)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox30.TabIndex = 144
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "If No, Why?"
        'txtpiwhy
        Me.txtpiwhy.Location = New System.Drawing.Point(6, 19)
        Me.txtpiwhy.Name = "txtpiwhy"
        Me.txtpiwhy.Size = New System.Drawing.Size(614, 33)
        Me.txtpiwhy.TabIndex = 146
        Me.txtpiwhy.Text = ""
        'rbpin
        Me.rbpin.AutoSize = True
        Me.rbpin.Location = New System.Drawing.Point(122, 19)
        Me.rbpin.Name = "rbpin"
        Me.rbpin.Size = New System.Drawing.Size(39, 17)
        Me.rbpin.TabIndex = 145
        Me.rbpin.TabStop = True
        Me.rbpin.Text = "No"
        Me.rbpin.UseVisualStyleBackColor = True
        'rbpiy
        Me.rbpiy.AutoSize = True
        Me.rbpiy.Location = New System.Drawing.Point(6, 19)
        Me.rbpiy.Name = "rbpiy"
        Me.rbpiy.Size = New System.Drawing.Size(43, 17)
        Me.rbpiy.TabIndex = 144
        Me.rbpiy.TabStop = True
        Me.rbpiy.Text = "Yes"
        Me.rbpiy.UseVisualStyleBackColor = True
        'GroupBox28
        Me.GroupBox28.Controls.Add(Me.Panel2)
        Me.GroupBox28.Controls.Add(Me.Panel3)
        Me.GroupBox28.Controls.Add(Me.Label3)
        Me.GroupBox28.Controls.Add(Me.Label5)
        Me.GroupBox28.Controls.Add(Me.Label4)
        Me.GroupBox28.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox28.Location = New System.Drawing.Point(4, 2012)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(641, 108)
        Me.GroupBox28.TabIndex = 189
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "10. Clinical Summary for HRA Exam"
        'Panel2
        Me.Panel2.Controls.Add(Me.rbcsbpna)
        Me.Panel2.Controls.Add(Me.rbcsbpn)
        Me.Panel2.Controls.Add(Me.rbcsbpy)
        Me.Panel2.Location = New System.Drawing.Point(378, 72)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(253, 30)
        Me.Panel2.TabIndex = 56
        'rbcsbpna
        Me.rbcsbpna.AutoSize = True
        Me.rbcsbpna.Location = New System.Drawing.Point(190, 5)
        Me.rbcsbpna.Name = "rbcsbpna"
        Me.rbcsbpna.Size = New System.Drawing.Size(45, 17)
        Me.rbcsbpna.TabIndex = 142
        Me.rbcsbpna.TabStop = True
        Me.rbcsbpna.Text = "N/A"
        Me.rbcsbpna.UseVisualStyleBackColor = True
        'rbcsbpn
        Me.rbcsbpn.AutoSize = True
        Me.rbcsbpn.Location = New System.Drawing.Point(106, 5)
        Me.rbcsbpn.Name = "rbcsbpn"
        Me.rbcsbpn.Size = New System.Drawing.Size(39, 17)
        Me.rbcsbpn.TabIndex = 141
        Me.rbcsbpn.TabStop = True
        Me.rbcsbpn.Text = "No"
        Me.rbcsbpn.UseVisualStyleBackColor = True
        'rbcsbpy
        Me.rbcsbpy.AutoSize = True
        Me.rbcsbpy.Location = New System.Drawing.Point(10, 5)
        Me.rbcsbpy.Name = "rbcsbpy"
        Me.rbcsbpy.Size = New System.Drawing.Size(43, 17)
        Me.rbcsbpy.TabIndex = 140
        Me.rbcsbpy.TabStop = True
        Me.rbcsbpy.Text = "Yes"
        Me.rbcsbpy.UseVisualStyleBackColor = True
        'Panel3
        Me.Panel3.Controls.Add(Me.rbcssfcn)
        Me.Panel3.Controls.Add(Me.rbcssfcy)
        Me.Panel3.Location = New System.Drawing.Point(378, 18)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(253, 34)
        Me.Panel3.TabIndex = 137
        'rbcssfcn
        Me.rbcssfcn.AutoSize = True
        Me.rbcssfcn.Location = New System.Drawing.Point(106, 7)
        Me.rbcssfcn.Name = "rbcssfcn"
        Me.rbcssfcn.Size = New System.Drawing.Size(39, 17)
        Me.rbcssfcn.TabIndex = 139
        Me.rbcssfcn.TabStop = True
        Me.rbcssfcn.Text = "No"
        Me.rbcssfcn.UseVisualStyleBackColor = True
        'rbcssfcy
        Me.rbcssfcy.AutoSize = True
        Me.rbcssfcy.Location = New System.Drawing.Point(10, 7)
        Me.rbcssfcy.Name = "rbcssfcy"
        Me.rbcssfcy.Size = New System.Drawing.Size(43, 17)
        Me.rbcssfcy.TabIndex = 138
        Me.rbcssfcy.TabStop = True
        Me.rbcssfcy.Text = "Yes"
        Me.rbcssfcy.UseVisualStyleBackColor = True
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(157, 13)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "If Yes, was a biopsy performed?"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(300, 13)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "(If suspicious for cancer, contact the Quality Control Committee)"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(212, 13)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Is the exam clinically suspicious for cancer?"
        'ShapeContainer1
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(635, 89)
        Me.ShapeContainer1.TabIndex = 50
        Me.ShapeContainer1.TabStop = False
        'LineShape1
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 8
        Me.LineShape1.X2 = 626
        Me.LineShape1.Y1 = 50
        Me.LineShape1.Y2 = 50
        'GroupBox18
        Me.GroupBox18.Controls.Add(Me.GroupBox43)
        Me.GroupBox18.Controls.Add(Me.GroupBox5)
        Me.GroupBox18.Controls.Add(Me.GroupBox6)
        Me.GroupBox18.Controls.Add(Me.GroupBox19)
        Me.GroupBox18.Controls.Add(Me.GroupBox20)
        Me.GroupBox18.Controls.Add(Me.GroupBox21)
        Me.GroupBox18.Controls.Add(Me.GroupBox22)
        Me.GroupBox18.Controls.Add(Me.GroupBox23)
        Me.GroupBox18.Controls.Add(Me.GroupBox14)
        Me.GroupBox18.Controls.Add(Me.GroupBox15)
        Me.GroupBox18.Controls.Add(Me.rbosfn)
        Me.GroupBox18.Controls.Add(Me.rbosfy)
        Me.GroupBox18.Location = New System.Drawing.Point(4, 1324)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(641, 682)
        Me.GroupBox18.TabIndex = 188
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "9. Other significant clinical findings?"
        'GroupBox43
        Me.GroupBox43.Controls.Add(Me.txtoafih)
        Me.GroupBox43.Controls.Add(Me.cboafihp)
        Me.GroupBox43.Controls.Add(Me.cboafihi)
        Me.GroupBox43.Controls.Add(Me.cboafih)
        Me.GroupBox43.Location = New System.Drawing.Point(13, 542)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox43.TabIndex = 126
        Me.GroupBox43.TabStop = False
        'txtoafih
        Me.txtoafih.Location = New System.Drawing.Point(243, 19)
        Me.txtoafih.Name = "txtoafih"
        Me.txtoafih.Size = New System.Drawing.Size(373, 33)
        Me.txtoafih.TabIndex = 131
        Me.txtoafih.Text = ""
        'cboafihp
        Me.cboafihp.AutoSize = True
        Me.cboafihp.Location = New System.Drawing.Point(172, 26)
        Me.cboafihp.Name = "cboafihp"
        Me.cboafihp.Size = New System.Drawing.Size(63, 17)
        Me.cboafihp.TabIndex = 130
        Me.cboafihp.TabStop = True
        Me.cboafihp.Text = "Perianal"
        Me.cboafihp.UseVisualStyleBackColor = True
        'cboafihi
        Me.cboafihi.AutoSize = True
        Me.cboafihi.Location = New System.Drawing.Point(97, 26)
        Me.cboafihi.Name = "cboafihi"
        Me.cboafihi.Size = New System.Drawing.Size(69, 17)
        Me.cboafihi.TabIndex = 128
        Me.cboafihi.TabStop = True
        Me.cboafihi.Text = "Intra-anal"
        Me.cboafihi.UseVisualStyleBackColor = True
        'cboafih
        Me.cboafih.Location = New System.Drawing.Point(6, 19)
        Me.cboafih.Name = "cboafih"
        Me.cboafih.Size = New System.Drawing.Size(85, 33)
        Me.cboafih.TabIndex = 127
        Me.cboafih.Text = "Incomplete Healing"
        Me.cboafih.UseVisualStyleBackColor = True
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.txtosfoth)
        Me.GroupBox5.Controls.Add(Me.rbosfothp)
        Me.GroupBox5.Controls.Add(Me.rbosfothi)
        Me.GroupBox5.Controls.Add(Me.cbosfoth)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 609)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox5.TabIndex = 132
        Me.GroupBox5.TabStop = False
        'txtosfoth
        Me.txtosfoth.Location = New System.Drawing.Point(243, 19)
        Me.txtosfoth.Name = "txtosfoth"
        Me.txtosfoth.Size = New System.Drawing.Size(373, 33)
        Me.txtosfoth.TabIndex = 136
        Me.txtosfoth.Text = ""
        'rbosfothp
        Me.rbosfothp.AutoSize = True
        Me.rbosfothp.Location = New System.Drawing.Point(172, 26)
        Me.rbosfothp.Name = "rbosfothp"
        Me.rbosfothp.Size = New System.Drawing.Size(63, 17)
        Me.rbosfothp.TabIndex = 135
        Me.rbosfothp.TabStop = True
        Me.rbosfothp.Text = "Perianal"
        Me.rbosfothp.UseVisualStyleBackColor = True
        'rbosfothi
        Me.rbosfothi.AutoSize = True
        Me.rbosfothi.Location = New System.Drawing.Point(97, 26)
        Me.rbosfothi.Name = "rbosfothi"
        Me.rbosfothi.Size = New System.Drawing.Size(69, 17)
        Me.rbosfothi.TabIndex = 134
        Me.rbosfothi.TabStop = True
        Me.rbosfothi.Text = "Intra-anal"
        Me.rbosfothi.UseVisualStyleBackColor = True
        'cbosfoth
        Me.cbosfoth.AutoSize = True
        Me.cbosfoth.Location = New System.Drawing.Point(6, 26)
        Me.cbosfoth.Name = "cbosfoth"
        Me.cbosfoth.Size = New System.Drawing.Size(52, 17)
        Me.cbosfoth.TabIndex = 133
        Me.cbosfoth.Text = "Other"
        Me.cbosfoth.UseVisualStyleBackColor = True
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.txtosfexc)
        Me.GroupBox6.Controls.Add(Me.rbosfexcp)
        Me.GroupBox6.Controls.Add(Me.rbosfexci)
        Me.GroupBox6.Controls.Add(Me.cbosfexc)
        Me.GroupBox6.Location = New System.Drawing.Point(13, 475)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox6.TabIndex = 121
        Me.GroupBox6.TabStop = False
        'txtosfexc
        Me.txtosfexc.Location = New System.Drawing.Point(243, 19)
        Me.txtosfexc.Name = "txtosfexc"
        Me.txtosfexc.Size = New System.Drawing.Size(373, 33)
        Me.txtosfexc.TabIndex = 125
        Me.txtosfexc.Text = ""
        'rbosfexcp
        Me.rbosfexcp.AutoSize = True
        Me.rbosfexcp.Location = New System.Drawing.Point(172, 26)
        Me.rbosfexcp.Name = "rbosfexcp"
        Me.rbosfexcp.Size = New System.Drawing.Size(63, 17)
        Me.rbosfexcp.TabIndex = 124
        Me.rbosfexcp.TabStop = True
        Me.rbosfexcp.Text = "Perianal"
        Me.rbosfexcp.UseVisualStyleBackColor = True
        'rbosfexci
        Me.rbosfexci.AutoSize = True
        Me.rbosfexci.Location = New System.Drawing.Point(97, 26)
        Me.rbosfexci.Name = "rbosfexci"
        Me.rbosfexci.Size = New System.Drawing.Size(69, 17)
        Me.rbosfexci.TabIndex = 123
        Me.rbosfexci.TabStop = True
        Me.rbosfexci.Text = "Intra-anal"
        Me.rbosfexci.UseVisualStyleBackColor = True
        'cbosfexc
        Me.cbosfexc.AutoSize = True
        Me.cbosfexc.Location = New System.Drawing.Point(6, 26)
        Me.cbosfexc.Name = "cbosfexc"
        Me.cbosfexc.Size = New System.Drawing.Size(78, 17)
        Me.cbosfexc.TabIndex = 122
        Me.cbosfexc.Text = "Excoriation"
        Me.cbosfexc.UseVisualStyleBackColor = True
        'GroupBox19
        Me.GroupBox19.Controls.Add(Me.txtosfhsv)
        Me.GroupBox19.Controls.Add(Me.rbosfhsvp)
        Me.GroupBox19.Controls.Add(Me.rbosfhsvi)
        Me.GroupBox19.Controls.Add(Me.cbosfhsv)
        Me.GroupBox19.Location = New System.Drawing.Point(13, 408)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox19.TabIndex = 116
        Me.GroupBox19.TabStop = False
        'txtosfhsv
        Me.txtosfhsv.Location = New System.Drawing.Point(243, 19)
        Me.txtosfhsv.Name = "txtosfhsv"
        Me.txtosfhsv.Size = New System.Drawing.Size(373, 33)
        Me.txtosfhsv.TabIndex = 120
        Me.txtosfhsv.Text = ""
        'rbosfhsvp
        Me.rbosfhsvp.AutoSize = True
        Me.rbosfhsvp.Location = New System.Drawing.Point(172, 26)
        Me.rbosfhsvp.Name = "rbosfhsvp"
        Me.rbosfhsvp.Size = New System.Drawing.Size(63, 17)
        Me.rbosfhsvp.TabIndex = 119
        Me.rbosfhsvp.TabStop = True
        Me.rbosfhsvp.Text = "Perianal"
        Me.rbosfhsvp.UseVisualStyleBackColor = True
        'rbosfhsvi
        Me.rbosfhsvi.AutoSize = True
        Me.rbosfhsvi.Location = New System.Drawing.Point(97, 26)
        Me.rbosfhsvi.Name = "rbosfhsvi"
        Me.rbosfhsvi.Size = New System.Drawing.Size(69, 17)
        Me.rbosfhsvi.TabIndex = 118
        Me.rbosfhsvi.TabStop = True
        Me.rbosfhsvi.Text = "Intra-anal"
        Me.rbosfhsvi.UseVisualStyleBackColor = True
        'cbosfhsv
        Me.cbosfhsv.AutoSize = True
        Me.cbosfhsv.Location = New System.Drawing.Point(6, 26)
        Me.cbosfhsv.Name = "cbosfhsv"
        Me.cbosfhsv.Size = New System.Drawing.Size(48, 17)
        Me.cbosfhsv.TabIndex = 117
        Me.cbosfhsv.Text = "HSV"
        Me.cbosfhsv.UseVisualStyleBackColor = True
        'GroupBox20
        Me.GroupBox20.Controls.Add(Me.txtosfsc)
        Me.GroupBox20.Controls.Add(Me.rbosfscp)
        Me.GroupBox20.Controls.Add(Me.rbosfsci)
        Me.GroupBox20.Controls.Add(Me.cbosfsc)
        Me.GroupBox20.Location = New System.Drawing.Point(13, 348)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox20.TabIndex = 111
        Me.GroupBox20.TabStop = False
        'txtosfsc
        Me.txtosfsc.Location = New System.Drawing.Point(243, 19)
        Me.txtosfsc.Name = "txtosfsc"
        Me.txtosfsc.Size = New System.Drawing.Size(373, 33)
        Me.txtosfsc.TabIndex = 115
        Me.txtosfsc.Text = ""
        'rbosfscp
        Me.rbosfscp.AutoSize = True
        Me.rbosfscp.Location = New System.Drawing.Point(172, 26)
        Me.rbosfscp.Name = "rbosfscp"
        Me.rbosfscp.Size = New System.Drawing.Size(63, 17)
        Me.rbosfscp.TabIndex = 114
        Me.rbosfscp.TabStop = True
        Me.rbosfscp.Text = "Perianal"
        Me.rbosfscp.UseVisualStyleBackColor = True
        'rbosfsci
        Me.rbosfsci.AutoSize = True
        Me.rbosfsci.Location = New System.Drawing.Point(97, 26)
        Me.rbosfsci.Name = "rbosfsci"
        Me.rbosfsci.Size = New System.Drawing.Size(69, 17)
        Me.rbosfsci.TabIndex = 113
        Me.rbosfsci.TabStop = True
        Me.rbosfsci.Text = "Intra-anal"
        Me.rbosfsci.UseVisualStyleBackColor = True
        'cbosfsc
        Me.cbosfsc.AutoSize = True
        Me.cbosfsc.Location = New System.Drawing.Point(6, 26)
        Me.cbosfsc.Name = "cbosfsc"
        Me.cbosfsc.Size = New System.Drawing.Size(48, 17)
        Me.cbosfsc.TabIndex = 112
        Me.cbosfsc.Text = "Scar"
        Me.cbosfsc.UseVisualStyleBackColor = True
        'GroupBox21
        Me.GroupBox21.Controls.Add(Me.txtosffis)
        Me.GroupBox21.Controls.Add(Me.rbosffisp)
        Me.GroupBox21.Controls.Add(Me.rbosffisi)
        Me.GroupBox21.Controls.Add(Me.cbosffis)
        Me.GroupBox21.Location = New System.Drawing.Point(13, 288)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox21.TabIndex = 106
        Me.GroupBox21.TabStop = False
        'txtosffis
        Me.txtosffis.Location = New System.Drawing.Point(243, 19)
        Me.txtosffis.Name = "txtosffis"
        Me.txtosffis.Size = New System.Drawing.Size(373, 33)
        Me.txtosffis.TabIndex = 110
        Me.txtosffis.Text = ""
        'rbosffisp
        Me.rbosffisp.AutoSize = True
        Me.rbosffisp.Location = New System.Drawing.Point(172, 26)
        Me.rbosffisp.Name = "rbosffisp"
        Me.rbosffisp.Size = New System.Drawing.Size(63, 17)
        Me.rbosffisp.TabIndex = 109
        Me.rbosffisp.TabStop = True
        Me.rbosffisp.Text = "Perianal"
        Me.rbosffisp.UseVisualStyleBackColor = True
        'rbosffisi
        Me.rbosffisi.AutoSize = True
        Me.rbosffisi.Location = New System.Drawing.Point(97, 26)
        Me.rbosffisi.Name = "rbosffisi"
        Me.rbosffisi.Size = New System.Drawing.Size(69, 17)
        Me.rbosffisi.TabIndex = 108
        Me.rbosffisi.TabStop = True
        Me.rbosffisi.Text = "Intra-anal"
        Me.rbosffisi.UseVisualStyleBackColor = True
        'cbosffis
        Me.cbosffis.AutoSize = True
        Me.cbosffis.Location = New System.Drawing.Point(6, 26)
        Me.cbosffis.Name = "cbosffis"
        Me.cbosffis.Size = New System.Drawing.Size(56, 17)
        Me.cbosffis.TabIndex = 107
        Me.cbosffis.Text = "Fistula"
        Me.cbosffis.UseVisualStyleBackColor = True
        'GroupBox22
        Me.GroupBox22.Controls.Add(Me.txtosffi)
        Me.GroupBox22.Controls.Add(Me.rbosffip)
        Me.GroupBox22.Controls.Add(Me.rbosffii)
        Me.GroupBox22.Controls.Add(Me.cbosffi)
        Me.GroupBox22.Location = New System.Drawing.Point(13, 228)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox22.TabIndex = 101
        Me.GroupBox22.TabStop = False
        'txtosffi
        Me.txtosffi.Location = New System.Drawing.Point(243, 19)
        Me.txtosffi.Name = "txtosffi"
        Me.txtosffi.Size = New System.Drawing.Size(373, 33)
        Me.txtosffi.TabIndex = 105
        Me.txtosffi.Text = ""
        'rbosffip
        Me.rbosffip.AutoSize = True
        Me.rbosffip.Location = New System.Drawing.Point(172, 26)
        Me.rbosffip.Name = "rbosffip"
        Me.rbosffip.Size = New System.Drawing.Size(63, 17)
        Me.rbosffip.TabIndex = 104
        Me.rbosffip.TabStop = True
        Me.rbosffip.Text = "Perianal"
        Me.rbosffip.UseVisualStyleBackColor = True
        'rbosffii
        Me.rbosffii.AutoSize = True
        Me.rbosffii.Location = New System.Drawing.Point(97, 26)
        Me.rbosffii.Name = "rbosffii"
        Me.rbosffii.Size = New System.Drawing.Size(69, 17)
        Me.rbosffii.TabIndex = 103
        Me.rbosffii.TabStop = True
        Me.rbosffii.Text = "Intra-anal"
        Me.rbosffii.UseVisualStyleBackColor = True
        'cbosffi
        Me.cbosffi.AutoSize = True
        Me.cbosffi.Location = New System.Drawing.Point(6, 26)
        Me.cbosffi.Name = "cbosffi"
        Me.cbosffi.Size = New System.Drawing.Size(59, 17)
        Me.cbosffi.TabIndex = 102
        Me.cbosffi.Text = "Fissure"
        Me.cbosffi.UseVisualStyleBackColor = True
        'GroupBox23
        Me.GroupBox23.Controls.Add(Me.txtosfhem)
        Me.GroupBox23.Controls.Add(Me.rbosfhemp)
        Me.GroupBox23.Controls.Add(Me.rbosfhemi)
        Me.GroupBox23.Controls.Add(Me.cbosfhem)
        Me.GroupBox23.Location = New System.Drawing.Point(13, 168)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox23.TabIndex = 96
        Me.GroupBox23.TabStop = False
        'txtosfhem
        Me.txtosfhem.Location = New System.Drawing.Point(243, 19)
        Me.txtosfhem.Name = "txtosfhem"
        Me.txtosfhem.Size = New System.Drawing.Size(373, 33)
        Me.txtosfhem.TabIndex = 100
        Me.txtosfhem.Text = ""
        'rbosfhemp
        Me.rbosfhemp.AutoSize = True
        Me.rbosfhemp.Location = New System.Drawing.Point(172, 26)
        Me.rbosfhemp.Name = "rbosfhemp"
        Me.rbosfhemp.Size = New System.Drawing.Size(63, 17)
        Me.rbosfhemp.TabIndex = 99
        Me.rbosfhemp.TabStop = True
        Me.rbosfhemp.Text = "Perianal"
        Me.rbosfhemp.UseVisualStyleBackColor = True
        'rbosfhemi
        Me.rbosfhemi.AutoSize = True
        Me.rbosfhemi.Location = New System.Drawing.Point(97, 26)
        Me.rbosfhemi.Name = "rbosfhemi"
        Me.rbosfhemi.Size = New System.Drawing.Size(69, 17)
        Me.rbosfhemi.TabIndex = 98
        Me.rbosfhemi.TabStop = True
        Me.rbosfhemi.Text = "Intra-anal"
        Me.rbosfhemi.UseVisualStyleBackColor = True
        'cbosfhem
        Me.cbosfhem.AutoSize = True
        Me.cbosfhem.Location = New System.Drawing.Point(6, 26)
        Me.cbosfhem.Name = "cbosfhem"
        Me.cbosfhem.Size = New System.Drawing.Size(85, 17)
        Me.cbosfhem.TabIndex = 97
        Me.cbosfhem.Text = "Hemorrhoids"
        Me.cbosfhem.UseVisualStyleBackColor = True
        'GroupBox14
        Me.GroupBox14.Controls.Add(Me.txtosfinf)
        Me.GroupBox14.Controls.Add(Me.rbosfinfp)
        Me.GroupBox14.Controls.Add(Me.rbosfinfi)
        Me.GroupBox14.Controls.Add(Me.cbosfinf)
        Me.GroupBox14.Location = New System.Drawing.Point(13, 108)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox14.TabIndex = 91
        Me.GroupBox14.TabStop = False
        'txtosfinf
        Me.txtosfinf.Location = New System.Drawing.Point(243, 19)
        Me.txtosfinf.Name = "txtosfinf"
        Me.txtosfinf.Size = New System.Drawing.Size(373, 33)
        Me.txtosfinf.TabIndex = 95
        Me.txtosfinf.Text = ""
        'rbosfinfp
        Me.rbosfinfp.AutoSize = True
        Me.rbosfinfp.Location = New System.Drawing.Point(172, 26)
        Me.rbosfinfp.Name = "rbosfinfp"
        Me.rbosfinfp.Size = New System.Drawing.Size(63, 17)
        Me.rbosfinfp.TabIndex = 94
        Me.rbosfinfp.TabStop = True
        Me.rbosfinfp.Text = "Perianal"
        Me.rbosfinfp.UseVisualStyleBackColor = True
        'rbosfinfi
        Me.rbosfinfi.AutoSize = True
        Me.rbosfinfi.Location = New System.Drawing.Point(97, 26)
        Me.rbosfinfi.Name = "rbosfinfi"
        Me.rbosfinfi.Size = New System.Drawing.Size(69, 17)
        Me.rbosfinfi.TabIndex = 93
        Me.rbosfinfi.TabStop = True
        Me.rbosfinfi.Text = "Intra-anal"
        Me.rbosfinfi.UseVisualStyleBackColor = True
        'cbosfinf
        Me.cbosfinf.AutoSize = True
        Me.cbosfinf.Location = New System.Drawing.Point(6, 26)
        Me.cbosfinf.Name = "cbosfinf"
        Me.cbosfinf.Size = New System.Drawing.Size(67, 17)
        Me.cbosfinf.TabIndex = 92
        Me.cbosfinf.Text = "Infection"
        Me.cbosfinf.UseVisualStyleBackColor = True
        'GroupBox15
        Me.GroupBox15.Controls.Add(Me.txtosfble)
        Me.GroupBox15.Controls.Add(Me.rbosfblep)
        Me.GroupBox15.Controls.Add(Me.rbosfblei)
        Me.GroupBox15.Controls.Add(Me.chosfble)
        Me.GroupBox15.Location = New System.Drawing.Point(13, 48)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox15.TabIndex = 86
        Me.GroupBox15.TabStop = False
        'txtosfble
        Me.txtosfble.Location = New System.Drawing.Point(243, 19)
        Me.txtosfble.Name = "txtosfble"
        Me.txtosfble.Size = New System.Drawing.Size(373, 33)
        Me.txtosfble.TabIndex = 90
        Me.txtosfble.Text = ""
        'rbosfblep
        Me.rbosfblep.AutoSize = True
        Me.rbosfblep.Location = New System.Drawing.Point(172, 26)
        Me.rbosfblep.Name = "rbosfblep"
        Me.rbosfblep.Size = New System.Drawing.Size(63, 17)
        Me.rbosfblep.TabIndex = 89
        Me.rbosfblep.TabStop = True
        Me.rbosfblep.Text = "Perianal"
        Me.rbosfblep.UseVisualStyleBackColor = True
        'rbosfblei
        Me.rbosfblei.AutoSize = True
        Me.rbosfblei.Location = New System.Drawing.Point(97, 26)
        Me.rbosfblei.Name = "rbosfblei"
        Me.rbosfblei.Size = New System.Drawing.Size(69, 17)
        Me.rbosfblei.TabIndex = 88
        Me.rbosfblei.TabStop = True
        Me.rbosfblei.Text = "Intra-anal"
        Me.rbosfblei.UseVisualStyleBackColor = True
        'chosfble
        Me.chosfble.AutoSize = True
        Me.chosfble.Location = New System.Drawing.Point(6, 26)
        Me.chosfble.Name = "chosfble"
        Me.chosfble.Size = New System.Drawing.Size(67, 17)
        Me.chosfble.TabIndex = 87
        Me.chosfble.Text = "Bleeding"
        Me.chosfble.UseVisualStyleBackColor = True
        'rbosfn
        Me.rbosfn.AutoSize = True
        Me.rbosfn.Location = New System.Drawing.Point(259, 19)
        Me.rbosfn.Name = "rbosfn"
        Me.rbosfn.Size = New System.Drawing.Size(39, 17)
        Me.rbosfn.TabIndex = 85
        Me.rbosfn.TabStop = True
        Me.rbosfn.Text = "No"
        Me.rbosfn.UseVisualStyleBackColor = True
        'rbosfy
        Me.rbosfy.AutoSize = True
        Me.rbosfy.Location = New System.Drawing.Point(19, 19)
        Me.rbosfy.Name = "rbosfy"
        Me.rbosfy.Size = New System.Drawing.Size(189, 17)
        Me.rbosfy.TabIndex = 84
        Me.rbosfy.TabStop = True
        Me.rbosfy.Text = "Yes   (If Yes, select findings below)"
        Me.rbosfy.UseVisualStyleBackColor = True
        'GroupBox16
        Me.GroupBox16.Controls.Add(Me.cbhraaoth)
        Me.GroupBox16.Controls.Add(Me.cbhraapro)
        Me.GroupBox16.Controls.Add(Me.cbhraable)
        Me.GroupBox16.Controls.Add(Me.cbhraaputt)
        Me.GroupBox16.Controls.Add(Me.cbhraasto)
        Me.GroupBox16.Controls.Add(Me.cbhraadif)
        Me.GroupBox16.Controls.Add(Me.cbhraahem)
        Me.GroupBox16.Controls.Add(Me.cbhraasw)
        Me.GroupBox16.Controls.Add(Me.GroupBox17)
        Me.GroupBox16.Controls.Add(Me.rbhraan)
        Me.GroupBox16.Controls.Add(Me.rbhraay)
        Me.GroupBox16.Location = New System.Drawing.Point(4, 1142)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(641, 176)
        Me.GroupBox16.TabIndex = 187
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "8. Was HRA exam adequate?"
        'cbhraaoth
        Me.cbhraaoth.AutoSize = True
        Me.cbhraaoth.Location = New System.Drawing.Point(391, 74)
        Me.cbhraaoth.Name = "cbhraaoth"
        Me.cbhraaoth.Size = New System.Drawing.Size(52, 17)
        Me.cbhraaoth.TabIndex = 80
        Me.cbhraaoth.Text = "Other"
        Me.cbhraaoth.UseVisualStyleBackColor = True
        'cbhraapro
        Me.cbhraapro.AutoSize = True
        Me.cbhraapro.Location = New System.Drawing.Point(391, 51)
        Me.cbhraapro.Name = "cbhraapro"
        Me.cbhraapro.Size = New System.Drawing.Size(75, 17)
        Me.cbhraapro.TabIndex = 76
        Me.cbhraapro.Text = "Prolapsing"
        Me.cbhraapro.UseVisualStyleBackColor = True
        'cbhraable
        Me.cbhraable.AutoSize = True
        Me.cbhraable.Location = New System.Drawing.Point(223, 74)
        Me.cbhraable.Name = "cbhraable"
        Me.cbhraable.Size = New System.Drawing.Size(67, 17)
        Me.cbhraable.TabIndex = 79
        Me.cbhraable.Text = "Bleeding"
        Me.cbhraable.UseVisualStyleBackColor = True
        'cbhraaputt
        Me.cbhraaputt.AutoSize = True
        Me.cbhraaputt.Location = New System.Drawing.Point(223, 51)
        Me.cbhraaputt.Name = "cbhraaputt"
        Me.cbhraaputt.Size = New System.Drawing.Size(134, 17)
        Me.cbhraaputt.TabIndex = 75
        Me.cbhraaputt.Text = "Pain/unable to tolerate"
        Me.cbhraaputt.UseVisualStyleBackColor = True
        'cbhraasto
        Me.cbhraasto.AutoSize = True
        Me.cbhraasto.Location = New System.Drawing.Point(125, 74)
        Me.cbhraasto.Name = "cbhraasto"
        Me.cbhraasto.Size = New System.Drawing.Size(50, 17)
        Me.cbhraasto.TabIndex = 78
        Me.cbhraasto.Text = "Stool"
        Me.cbhraasto.UseVisualStyleBackColor = True
        'cbhraadif
        Me.cbhraadif.AutoSize = True
        Me.cbhraadif.Location = New System.Drawing.Point(125, 51)
        Me.cbhraadif.Name = "cbhraadif"
        Me.cbhraadif.Size = New System.Drawing.Size(87, 17)
        Me.cbhraadif.TabIndex = 74
        Me.cbhraadif.Text = "Diffuse warts"
        Me.cbhraadif.UseVisualStyleBackColor = True
        'cbhraahem
        Me.cbhraahem.AutoSize = True
        Me.cbhraahem.Location = New System.Drawing.Point(9, 74)
        Me.cbhraahem.Name = "cbhraahem"
        Me.cbhraahem.Size = New System.Drawing.Size(85, 17)
        Me.cbhraahem.TabIndex = 77
        Me.cbhraahem.Text = "Hemorrhoids"
        Me.cbhraahem.UseVisualStyleBackColor = True
        'cbhraasw
        Me.cbhraasw.AutoSize = True
        Me.cbhraasw.Location = New System.Drawing.Point(9, 51)
        Me.cbhraasw.Name = "cbhraasw"
        Me.cbhraasw.Size = New System.Drawing.Size(65, 17)
        Me.cbhraasw.TabIndex = 73
        Me.cbhraasw.Text = "Swelling"
        Me.cbhraasw.UseVisualStyleBackColor = True
        'GroupBox17
        Me.GroupBox17.Controls.Add(Me.txthraaoth)
        Me.GroupBox17.Location = New System.Drawing.Point(9, 106)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox17.TabIndex = 81
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "If Other, Specify"
        'txthraaoth
        Me.txthraaoth.Location = New System.Drawing.Point(6, 19)
        Me.txthraaoth.Name = "txthraaoth"
        Me.txthraaoth.Size = New System.Drawing.Size(614, 33)
        Me.txthraaoth.TabIndex = 82
        Me.txthraaoth.Text = ""
        'rbhraan
        Me.rbhraan.AutoSize = True
        Me.rbhraan.Location = New System.Drawing.Point(125, 19)
        Me.rbhraan.Name = "rbhraan"
        Me.rbhraan.Size = New System.Drawing.Size(133, 17)
        Me.rbhraan.TabIndex = 72
        Me.rbhraan.TabStop = True
        Me.rbhraan.Text = "No   (If, No select why)"
        Me.rbhraan.UseVisualStyleBackColor = True
        'rbhraay
        Me.rbhraay.AutoSize = True
        Me.rbhraay.Location = New System.Drawing.Point(9, 19)
        Me.rbhraay.Name = "rbhraay"
        Me.rbhraay.Size = New System.Drawing.Size(43, 17)
        Me.rbhraay.TabIndex = 71
        Me.rbhraay.TabStop = True
        Me.rbhraay.Text = "Yes"
        Me.rbhraay.UseVisualStyleBackColor = True
        'GroupBox27
        Me.GroupBox27.Controls.Add(Me.btnLesions)
        Me.GroupBox27.Location = New System.Drawing.Point(3, 1081)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(641, 55)
        Me.GroupBox27.TabIndex = 186
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "7. Lesions / Cytology / Management Plan"
        'btnLesions
        Me.btnLesions.Location = New System.Drawing.Point(13, 19)
        Me.btnLesions.Name = "btnLesions"
        Me.btnLesions.Size = New System.Drawing.Size(622, 23)
        Me.btnLesions.TabIndex = 0
        Me.btnLesions.Text = "Lesions / Cytology / Management Plan"
        Me.btnLesions.UseVisualStyleBackColor = True
        'GroupBox24
        Me.GroupBox24.Controls.Add(Me.GroupBox26)
        Me.GroupBox24.Controls.Add(Me.GroupBox25)
        Me.GroupBox24.Controls.Add(Me.rbpregna)
        Me.GroupBox24.Controls.Add(Me.rbpregy)
        Me.GroupBox24.Controls.Add(Me.rbpregn)
        Me.GroupBox24.Location = New System.Drawing.Point(3, 890)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(641, 185)
        Me.GroupBox24.TabIndex = 185
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Pregnancy Test Performed"
        'GroupBox26
        Me.GroupBox26.Controls.Add(Me.ddlPregTestType)
        Me.GroupBox26.Controls.Add(Me.Label6)
        Me.GroupBox26.Controls.Add(Me.ddlPregPerfBy)
        Me.GroupBox26.Controls.Add(Me.Label7)
        Me.GroupBox26.Controls.Add(Me.mtxtpregtmperf)
        Me.GroupBox26.Controls.Add(Me.Label23)
        Me.GroupBox26.Location = New System.Drawing.Point(6, 99)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(629, 76)
        Me.GroupBox26.TabIndex = 66
        Me.GroupBox26.TabStop = False
        'ddlPregTestType
        Me.ddlPregTestType.FormattingEnabled = True
        Me.ddlPregTestType.Location = New System.Drawing.Point(432, 14)
        Me.ddlPregTestType.Name = "ddlPregTestType"
        Me.ddlPregTestType.Size = New System.Drawing.Size(187, 21)
        Me.ddlPregTestType.TabIndex = 102
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(350, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 13)
        Me.Label6.TabIndex = 101
        Me.Label6.Text = "Performed By:"
        'ddlPregPerfBy
        Me.ddlPregPerfBy.FormattingEnabled = True
        Me.ddlPregPerfBy.Location = New System.Drawing.Point(432, 41)
        Me.ddlPregPerfBy.Name = "ddlPregPerfBy"
        Me.ddlPregPerfBy.Size = New System.Drawing.Size(187, 21)
        Me.ddlPregPerfBy.TabIndex = 100
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(365, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 97
        Me.Label7.Text = "Test Type: "
        'mtxtpregtmperf
        Me.mtxtpregtmperf.Checked = False
        Me.mtxtpregtmperf.CustomFormat = "M/d/yyyy hh:mm tt"
        Me.mtxtpregtmperf.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.mtxtpregtmperf.Location = New System.Drawing.Point(124, 15)
        Me.mtxtpregtmperf.Name = "mtxtpregtmperf"
        Me.mtxtpregtmperf.Size = New System.Drawing.Size(153, 20)
        Me.mtxtpregtmperf.TabIndex = 98
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 18)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(112, 13)
        Me.Label23.TabIndex = 96
        Me.Label23.Text = "Date/Time Performed:"
        'GroupBox25
        Me.GroupBox25.Controls.Add(Me.rbpregri)
        Me.GroupBox25.Controls.Add(Me.rbpregrp)
        Me.GroupBox25.Controls.Add(Me.rbpregrn)
        Me.GroupBox25.Location = New System.Drawing.Point(6, 42)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(629, 51)
        Me.GroupBox25.TabIndex = 62
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Results"
        'rbpregri
        Me.rbpregri.AutoSize = True
        Me.rbpregri.Location = New System.Drawing.Point(454, 19)
        Me.rbpregri.Name = "rbpregri"
        Me.rbpregri.Size = New System.Drawing.Size(124, 17)
        Me.rbpregri.TabIndex = 65
        Me.rbpregri.TabStop = True
        Me.rbpregri.Text = "Inconclusive (repeat)"
        Me.rbpregri.UseVisualStyleBackColor = True
        'rbpregrp
        Me.rbpregrp.AutoSize = True
        Me.rbpregrp.Location = New System.Drawing.Point(9, 19)
        Me.rbpregrp.Name = "rbpregrp"
        Me.rbpregrp.Size = New System.Drawing.Size(62, 17)
        Me.rbpregrp.TabIndex = 63
        Me.rbpregrp.TabStop = True
        Me.rbpregrp.Text = "Positive"
        Me.rbpregrp.UseVisualStyleBackColor = True
        'rbpregrn
        Me.rbpregrn.AutoSize = True
        Me.rbpregrn.Location = New System.Drawing.Point(246, 19)
        Me.rbpregrn.Name = "rbpregrn"
        Me.rbpregrn.Size = New System.Drawing.Size(68, 17)
        Me.rbpregrn.TabIndex = 64
        Me.rbpregrn.TabStop = True
        Me.rbpregrn.Text = "Negative"
        Me.rbpregrn.UseVisualStyleBackColor = True
        'rbpregna
        Me.rbpregna.AutoSize = True
        Me.rbpregna.Location = New System.Drawing.Point(460, 19)
        Me.rbpregna.Name = "rbpregna"
        Me.rbpregna.Size = New System.Drawing.Size(45, 17)
        Me.rbpregna.TabIndex = 61
        Me.rbpregna.TabStop = True
        Me.rbpregna.Text = "N/A"
        Me.rbpregna.UseVisualStyleBackColor = True
        'rbpregy
        Me.rbpregy.AutoSize = True
        Me.rbpregy.Location = New System.Drawing.Point(15, 19)
        Me.rbpregy.Name = "rbpregy"
        Me.rbpregy.Size = New System.Drawing.Size(43, 17)
        Me.rbpregy.TabIndex = 59
        Me.rbpregy.TabStop = True
        Me.rbpregy.Text = "Yes"
        Me.rbpregy.UseVisualStyleBackColor = True
        'rbpregn
        Me.rbpregn.AutoSize = True
        Me.rbpregn.Location = New System.Drawing.Point(252, 19)
        Me.rbpregn.Name = "rbpregn"
        Me.rbpregn.Size = New System.Drawing.Size(39, 17)
        Me.rbpregn.TabIndex = 60
        Me.rbpregn.TabStop = True
        Me.rbpregn.Text = "No"
        Me.rbpregn.UseVisualStyleBackColor = True
        'GroupBox12
        Me.GroupBox12.Controls.Add(Me.rbinndnc)
        Me.GroupBox12.Controls.Add(Me.GroupBox13)
        Me.GroupBox12.Controls.Add(Me.rbinnn)
        Me.GroupBox12.Controls.Add(Me.rbinny)
        Me.GroupBox12.Location = New System.Drawing.Point(3, 767)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(641, 117)
        Me.GroupBox12.TabIndex = 184
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "6. Inguinal nodes normal?"
        'rbinndnc
        Me.rbinndnc.AutoSize = True
        Me.rbinndnc.Location = New System.Drawing.Point(233, 19)
        Me.rbinndnc.Name = "rbinndnc"
        Me.rbinndnc.Size = New System.Drawing.Size(112, 17)
        Me.rbinndnc.TabIndex = 55
        Me.rbinndnc.TabStop = True
        Me.rbinndnc.Text = "Data not collected"
        Me.rbinndnc.UseVisualStyleBackColor = True
        'GroupBox13
        Me.GroupBox13.Controls.Add(Me.txtinnoth)
        Me.GroupBox13.Location = New System.Drawing.Point(9, 42)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox13.TabIndex = 56
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "If No, data not collected, or there were other significant findings, specifiy"
        'txtinnoth
        Me.txtinnoth.Location = New System.Drawing.Point(6, 19)
        Me.txtinnoth.Name = "txtinnoth"
        Me.txtinnoth.Size = New System.Drawing.Size(614, 33)
        Me.txtinnoth.TabIndex = 57
        Me.txtinnoth.Text = ""
        'rbinnn
        Me.rbinnn.AutoSize = True
        Me.rbinnn.Location = New System.Drawing.Point(125, 19)
        Me.rbinnn.Name = "rbinnn"
        Me.rbinnn.Size = New System.Drawing.Size(39, 17)
        Me.rbinnn.TabIndex = 54
        Me.rbinnn.TabStop = True
        Me.rbinnn.Text = "No"
        Me.rbinnn.UseVisualStyleBackColor = True
        'rbinny
        Me.rbinny.AutoSize = True
        Me.rbinny.Location = New System.Drawing.Point(9, 19)
        Me.rbinny.Name = "rbinny"
        Me.rbinny.Size = New System.Drawing.Size(43, 17)
        Me.rbinny.TabIndex = 53
        Me.rbinny.TabStop = True
        Me.rbinny.Text = "Yes"
        Me.rbinny.UseVisualStyleBackColor = True
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.GroupBox11)
        Me.GroupBox9.Controls.Add(Me.chdnfpod)
        Me.GroupBox9.Controls.Add(Me.chdnhm)
        Me.GroupBox9.Controls.Add(Me.chdngran)
        Me.GroupBox9.Controls.Add(Me.rbdnna)
        Me.GroupBox9.Controls.Add(Me.chdnother)
        Me.GroupBox9.Controls.Add(Me.chdnpabn)
        Me.GroupBox9.Controls.Add(Me.chdnsfc)
        Me.GroupBox9.Controls.Add(Me.chdnthick)
        Me.GroupBox9.Controls.Add(Me.chdnulcfis)
        Me.GroupBox9.Controls.Add(Me.chdnwn)
        Me.GroupBox9.Controls.Add(Me.chdnindur)
        Me.GroupBox9.Controls.Add(Me.chdnap)
        Me.GroupBox9.Controls.Add(Me.GroupBox10)
        Me.GroupBox9.Controls.Add(Me.rbdnn)
        Me.GroupBox9.Controls.Add(Me.rbdny)
        Me.GroupBox9.Location = New System.Drawing.Point(4, 497)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(641, 264)
        Me.GroupBox9.TabIndex = 183
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "5. DARE normal"
        'GroupBox11
        Me.GroupBox11.Controls.Add(Me.txtdnfpod)
        Me.GroupBox11.Location = New System.Drawing.Point(9, 120)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox11.TabIndex = 48
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "If Focal pain on DARE, indicate location and describe abnormality"
        'txtdnfpod
        Me.txtdnfpod.Location = New System.Drawing.Point(6, 19)
        Me.txtdnfpod.Name = "txtdnfpod"
        Me.txtdnfpod.Size = New System.Drawing.Size(614, 33)
        Me.txtdnfpod.TabIndex = 49
        Me.txtdnfpod.Text = ""
        'chdnfpod
        Me.chdnfpod.AutoSize = True
        Me.chdnfpod.Location = New System.Drawing.Point(401, 51)
        Me.chdnfpod.Name = "chdnfpod"
        Me.chdnfpod.Size = New System.Drawing.Size(123, 17)
        Me.chdnfpod.TabIndex = 40
        Me.chdnfpod.Text = "Focal pain on DARE"
        Me.chdnfpod.UseVisualStyleBackColor = True
        'chdnhm
        Me.chdnhm.AutoSize = True
        Me.chdnhm.Location = New System.Drawing.Point(125, 97)
        Me.chdnhm.Name = "chdnhm"
        Me.chdnhm.Size = New System.Drawing.Size(76, 17)
        Me.chdnhm.TabIndex = 46
        Me.chdnhm.Text = "Hard mass"
        Me.chdnhm.UseVisualStyleBackColor = True
        'chdngran
        Me.chdngran.AutoSize = True
        Me.chdngran.Location = New System.Drawing.Point(9, 97)
        Me.chdngran.Name = "chdngran"
        Me.chdngran.Size = New System.Drawing.Size(76, 17)
        Me.chdngran.TabIndex = 45
        Me.chdngran.Text = "Granularity"
        Me.chdngran.UseVisualStyleBackColor = True
        'rbdnna
        Me.rbdnna.AutoSize = True
        Me.rbdnna.Location = New System.Drawing.Point(362, 19)
        Me.rbdnna.Name = "rbdnna"
        Me.rbdnna.Size = New System.Drawing.Size(45, 17)
        Me.rbdnna.TabIndex = 36
        Me.rbdnna.TabStop = True
        Me.rbdnna.Text = "N/A"
        Me.rbdnna.UseVisualStyleBackColor = True
        'chdnother
        Me.chdnother.AutoSize = True
        Me.chdnother.Location = New System.Drawing.Point(401, 74)
        Me.chdnother.Name = "chdnother"
        Me.chdnother.Size = New System.Drawing.Size(52, 17)
        Me.chdnother.TabIndex = 44
        Me.chdnother.Text = "Other"
        Me.chdnother.UseVisualStyleBackColor = True
        'chdnpabn
        Me.chdnpabn.AutoSize = True
        Me.chdnpabn.Location = New System.Drawing.Point(233, 97)
        Me.chdnpabn.Name = "chdnpabn"
        Me.chdnpabn.Size = New System.Drawing.Size(111, 17)
        Me.chdnpabn.TabIndex = 47
        Me.chdnpabn.Text = "Prostate abnormal"
        Me.chdnpabn.UseVisualStyleBackColor = True
        'chdnsfc
        Me.chdnsfc.AutoSize = True
        Me.chdnsfc.Location = New System.Drawing.Point(233, 74)
        Me.chdnsfc.Name = "chdnsfc"
        Me.chdnsfc.Size = New System.Drawing.Size(128, 17)
        Me.chdnsfc.TabIndex = 43
        Me.chdnsfc.Text = "Suspicious for cancer"
        Me.chdnsfc.UseVisualStyleBackColor = True
        'chdnthick
        Me.chdnthick.AutoSize = True
        Me.chdnthick.Location = New System.Drawing.Point(233, 51)
        Me.chdnthick.Name = "chdnthick"
        Me.chdnthick.Size = New System.Drawing.Size(79, 17)
        Me.chdnthick.TabIndex = 39
        Me.chdnthick.Text = "Thickening"
        Me.chdnthick.UseVisualStyleBackColor = True
        'chdnulcfis
        Me.chdnulcfis.AutoSize = True
        Me.chdnulcfis.Location = New System.Drawing.Point(125, 74)
        Me.chdnulcfis.Name = "chdnulcfis"
        Me.chdnulcfis.Size = New System.Drawing.Size(86, 17)
        Me.chdnulcfis.TabIndex = 42
        Me.chdnulcfis.Text = "Ulcer/fissure"
        Me.chdnulcfis.UseVisualStyleBackColor = True
        'chdnwn
        Me.chdnwn.AutoSize = True
        Me.chdnwn.Location = New System.Drawing.Point(125, 51)
        Me.chdnwn.Name = "chdnwn"
        Me.chdnwn.Size = New System.Drawing.Size(102, 17)
        Me.chdnwn.TabIndex = 38
        Me.chdnwn.Text = "Warty nodularity"
        Me.chdnwn.UseVisualStyleBackColor = True
        'chdnindur
        Me.chdnindur.AutoSize = True
        Me.chdnindur.Location = New System.Drawing.Point(9, 74)
        Me.chdnindur.Name = "chdnindur"
        Me.chdnindur.Size = New System.Drawing.Size(73, 17)
        Me.chdnindur.TabIndex = 41
        Me.chdnindur.Text = "Induration"
        Me.chdnindur.UseVisualStyleBackColor = True
        'chdnap
        Me.chdnap.AutoSize = True
        Me.chdnap.Location = New System.Drawing.Point(9, 51)
        Me.chdnap.Name = "chdnap"
        Me.chdnap.Size = New System.Drawing.Size(81, 17)
        Me.chdnap.TabIndex = 37
        Me.chdnap.Text = "Anal Papilla"
        Me.chdnap.UseVisualStyleBackColor = True
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.txtdnother)
        Me.GroupBox10.Location = New System.Drawing.Point(9, 190)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox10.TabIndex = 50
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "If Other, Specify"
        'txtdnother
        Me.txtdnother.Location = New System.Drawing.Point(6, 19)
        Me.txtdnother.Name = "txtdnother"
        Me.txtdnother.Size = New System.Drawing.Size(614, 33)
        Me.txtdnother.TabIndex = 51
        Me.txtdnother.Text = ""
        'rbdnn
        Me.rbdnn.AutoSize = True
        Me.rbdnn.Location = New System.Drawing.Point(125, 19)
        Me.rbdnn.Name = "rbdnn"
        Me.rbdnn.Size = New System.Drawing.Size(181, 17)
        Me.rbdnn.TabIndex = 35
        Me.rbdnn.TabStop = True
        Me.rbdnn.Text = "No   (If No, select findings below)"
        Me.rbdnn.UseVisualStyleBackColor = True
        'rbdny
        Me.rbdny.AutoSize = True
        Me.rbdny.Location = New System.Drawing.Point(9, 19)
        Me.rbdny.Name = "rbdny"
        Me.rbdny.Size = New System.Drawing.Size(43, 17)
        Me.rbdny.TabIndex = 34
        Me.rbdny.TabStop = True
        Me.rbdny.Text = "Yes"
        Me.rbdny.UseVisualStyleBackColor = True
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.rbaspna)
        Me.GroupBox7.Controls.Add(Me.chaspother)
        Me.GroupBox7.Controls.Add(Me.chasppdras)
        Me.GroupBox7.Controls.Add(Me.chasppdbm)
        Me.GroupBox7.Controls.Add(Me.chasplure)
        Me.GroupBox7.Controls.Add(Me.chaspbleed)
        Me.GroupBox7.Controls.Add(Me.chaspitch)
        Me.GroupBox7.Controls.Add(Me.chaspirrit)
        Me.GroupBox7.Controls.Add(Me.chasppord)
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Controls.Add(Me.rbaspn)
        Me.GroupBox7.Controls.Add(Me.rbaspy)
        Me.GroupBox7.Location = New System.Drawing.Point(4, 315)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(641, 176)
        Me.GroupBox7.TabIndex = 182
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "4. Anal symptoms present?"
        'rbaspna
        Me.rbaspna.AutoSize = True
        Me.rbaspna.Location = New System.Drawing.Point(321, 19)
        Me.rbaspna.Name = "rbaspna"
        Me.rbaspna.Size = New System.Drawing.Size(45, 17)
        Me.rbaspna.TabIndex = 22
        Me.rbaspna.TabStop = True
        Me.rbaspna.Text = "N/A"
        Me.rbaspna.UseVisualStyleBackColor = True
        'chaspother
        Me.chaspother.AutoSize = True
        Me.chaspother.Location = New System.Drawing.Point(391, 74)
        Me.chaspother.Name = "chaspother"
        Me.chaspother.Size = New System.Drawing.Size(52, 17)
        Me.chaspother.TabIndex = 30
        Me.chaspother.Text = "Other"
        Me.chaspother.UseVisualStyleBackColor = True
        'chasppdras
        Me.chasppdras.AutoSize = True
        Me.chasppdras.Location = New System.Drawing.Point(391, 51)
        Me.chasppdras.Name = "chasppdras"
        Me.chasppdras.Size = New System.Drawing.Size(168, 17)
        Me.chasppdras.TabIndex = 26
        Me.chasppdras.Text = "Pain during receptive anal sex"
        Me.chasppdras.UseVisualStyleBackColor = True
        'chasppdbm
        Me.chasppdbm.AutoSize = True
        Me.chasppdbm.Location = New System.Drawing.Point(223, 74)
        Me.chasppdbm.Name = "chasppdbm"
        Me.chasppdbm.Size = New System.Drawing.Size(162, 17)
        Me.chasppdbm.TabIndex = 29
        Me.chasppdbm.Text = "Pain during bowel movement"
        Me.chasppdbm.UseVisualStyleBackColor = True
        'chasplure
        Me.chasplure.AutoSize = True
        Me.chasplure.Location = New System.Drawing.Point(223, 51)
        Me.chasplure.Name = "chasplure"
        Me.chasplure.Size = New System.Drawing.Size(94, 17)
        Me.chasplure.TabIndex = 25
        Me.chasplure.Text = "Lump reported"
        Me.chasplure.UseVisualStyleBackColor = True
        'chaspbleed
        Me.chaspbleed.AutoSize = True
        Me.chaspbleed.Location = New System.Drawing.Point(125, 74)
        Me.chaspbleed.Name = "chaspbleed"
        Me.chaspbleed.Size = New System.Drawing.Size(67, 17)
        Me.chaspbleed.TabIndex = 28
        Me.chaspbleed.Text = "Bleeding"
        Me.chaspbleed.UseVisualStyleBackColor = True
        'chaspitch
        Me.chaspitch.AutoSize = True
        Me.chaspitch.Location = New System.Drawing.Point(125, 51)
        Me.chaspitch.Name = "chaspitch"
        Me.chaspitch.Size = New System.Drawing.Size(58, 17)
        Me.chaspitch.TabIndex = 24
        Me.chaspitch.Text = "Itching"
        Me.chaspitch.UseVisualStyleBackColor = True
        'chaspirrit
        Me.chaspirrit.AutoSize = True
        Me.chaspirrit.Location = New System.Drawing.Point(9, 74)
        Me.chaspirrit.Name = "chaspirrit"
        Me.chaspirrit.Size = New System.Drawing.Size(63, 17)
        Me.chaspirrit.TabIndex = 27
        Me.chaspirrit.Text = "Irritation"
        Me.chaspirrit.UseVisualStyleBackColor = True
        'chasppord
        Me.chasppord.AutoSize = True
        Me.chasppord.Location = New System.Drawing.Point(9, 51)
        Me.chasppord.Name = "chasppord"
        Me.chasppord.Size = New System.Drawing.Size(110, 17)
        Me.chasppord.TabIndex = 23
        Me.chasppord.Text = "Pain or discomfort"
        Me.chasppord.UseVisualStyleBackColor = True
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.txtaspoth)
        Me.GroupBox8.Location = New System.Drawing.Point(9, 106)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox8.TabIndex = 31
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "If Other, Specify"
        'txtaspoth
        Me.txtaspoth.Location = New System.Drawing.Point(6, 19)
        Me.txtaspoth.Name = "txtaspoth"
        Me.txtaspoth.Size = New System.Drawing.Size(614, 33)
        Me.txtaspoth.TabIndex = 32
        Me.txtaspoth.Text = ""
        'rbaspn
        Me.rbaspn.AutoSize = True
        Me.rbaspn.Location = New System.Drawing.Point(223, 19)
        Me.rbaspn.Name = "rbaspn"
        Me.rbaspn.Size = New System.Drawing.Size(39, 17)
        Me.rbaspn.TabIndex = 21
        Me.rbaspn.TabStop = True
        Me.rbaspn.Text = "No"
        Me.rbaspn.UseVisualStyleBackColor = True
        'rbaspy
        Me.rbaspy.AutoSize = True
        Me.rbaspy.Location = New System.Drawing.Point(9, 19)
        Me.rbaspy.Name = "rbaspy"
        Me.rbaspy.Size = New System.Drawing.Size(199, 17)
        Me.rbaspy.TabIndex = 20
        Me.rbaspy.TabStop = True
        Me.rbaspy.Text = "Yes   (If Yes, select symptoms below)"
        Me.rbaspy.UseVisualStyleBackColor = True
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.rbrhpvvn)
        Me.GroupBox4.Controls.Add(Me.rbrhpvvy)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 261)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(641, 48)
        Me.GroupBox4.TabIndex = 181
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "3. Did the participant receive a HPV vaccine since the last visit?"
        'rbrhpvvn
        Me.rbrhpvvn.AutoSize = True
        Me.rbrhpvvn.Location = New System.Drawing.Point(431, 19)
        Me.rbrhpvvn.Name = "rbrhpvvn"
        Me.rbrhpvvn.Size = New System.Drawing.Size(39, 17)
        Me.rbrhpvvn.TabIndex = 18
        Me.rbrhpvvn.TabStop = True
        Me.rbrhpvvn.Text = "No"
        Me.rbrhpvvn.UseVisualStyleBackColor = True
        'rbrhpvvy
        Me.rbrhpvvy.AutoSize = True
        Me.rbrhpvvy.Location = New System.Drawing.Point(9, 19)
        Me.rbrhpvvy.Name = "rbrhpvvy"
        Me.rbrhpvvy.Size = New System.Drawing.Size(387, 17)
        Me.rbrhpvvy.TabIndex = 17
        Me.rbrhpvvy.TabStop = True
        Me.rbrhpvvy.Text = "Yes   (If Yes, report on the Concomitant Medications Form in AdvantageEDC)"
        Me.rbrhpvvy.UseVisualStyleBackColor = True
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.rbrtyhsiln)
        Me.GroupBox3.Controls.Add(Me.rbrtyhsily)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 207)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(641, 48)
        Me.GroupBox3.TabIndex = 180
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "2. Did the participant receive treatment for anal HSIL outside of the study protoc" & _
    "ol since the prior visit?"
        'rbrtyhsiln
        Me.rbrtyhsiln.AutoSize = True
        Me.rbrtyhsiln.Location = New System.Drawing.Point(431, 19)
        Me.rbrtyhsiln.Name = "rbrtyhsiln"
        Me.rbrtyhsiln.Size = New System.Drawing.Size(39, 17)
        Me.rbrtyhsiln.TabIndex = 15
        Me.rbrtyhsiln.TabStop = True
        Me.rbrtyhsiln.Text = "No"
        Me.rbrtyhsiln.UseVisualStyleBackColor = True
        'rbrtyhsily
        Me.rbrtyhsily.AutoSize = True
        Me.rbrtyhsily.Location = New System.Drawing.Point(9, 19)
        Me.rbrtyhsily.Name = "rbrtyhsily"
        Me.rbrtyhsily.Size = New System.Drawing.Size(316, 17)
        Me.rbrtyhsily.TabIndex = 14
        Me.rbrtyhsily.TabStop = True
        Me.rbrtyhsily.Text = "Yes   (If Yes, report on HSIL Therapy Form in AdvantageEDC)"
        Me.rbrtyhsily.UseVisualStyleBackColor = True
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.rbrtnhsiln)
        Me.GroupBox1.Controls.Add(Me.rbrtnhsily)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 86)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(641, 115)
        Me.GroupBox1.TabIndex = 179
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "1. Did participant receive treatment for any type of non-HSIL HPV related anal dis" & _
    "ease outside of the protocol since prior visit?"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.txtrtnhsil)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 42)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "If Yes, describe"
        'txtrtnhsil
        Me.txtrtnhsil.Location = New System.Drawing.Point(6, 19)
        Me.txtrtnhsil.Name = "txtrtnhsil"
        Me.txtrtnhsil.Size = New System.Drawing.Size(614, 33)
        Me.txtrtnhsil.TabIndex = 12
        Me.txtrtnhsil.Text = ""
        'rbrtnhsiln
        Me.rbrtnhsiln.AutoSize = True
        Me.rbrtnhsiln.Location = New System.Drawing.Point(125, 19)
        Me.rbrtnhsiln.Name = "rbrtnhsiln"
        Me.rbrtnhsiln.Size = New System.Drawing.Size(39, 17)
        Me.rbrtnhsiln.TabIndex = 10
        Me.rbrtnhsiln.TabStop = True
        Me.rbrtnhsiln.Text = "No"
        Me.rbrtnhsiln.UseVisualStyleBackColor = True
        'rbrtnhsily
        Me.rbrtnhsily.AutoSize = True
        Me.rbrtnhsily.Location = New System.Drawing.Point(9, 19)
        Me.rbrtnhsily.Name = "rbrtnhsily"
        Me.rbrtnhsily.Size = New System.Drawing.Size(43, 17)
        Me.rbrtnhsily.TabIndex = 9
        Me.rbrtnhsily.TabStop = True
        Me.rbrtnhsily.Text = "Yes"
        Me.rbrtnhsily.UseVisualStyleBackColor = True
        'frmASFORMIVATA
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(688, 691)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancelTop)
        Me.Controls.Add(Me.btnOKTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmASFORMIVATA"
        Me.Text = "Interim Visit Ablation - Treatment Arm"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox44.PerformLayout()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBox39.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
