Partial Class frmASFORM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmASFORM))
        Me.btnOKTop = New System.Windows.Forms.Button
        Me.btnCancelTop = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox30 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ddlExaminer1 = New System.Windows.Forms.ComboBox
        Me.lblVisitNumber = New System.Windows.Forms.Label
        Me.txtVisitNumber = New System.Windows.Forms.TextBox
        Me.mtxtdate = New System.Windows.Forms.DateTimePicker
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtstudyid = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox29 = New System.Windows.Forms.GroupBox
        Me.txtcomments = New System.Windows.Forms.RichTextBox
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.txtansspec = New System.Windows.Forms.RichTextBox
        Me.rbanswn = New System.Windows.Forms.RadioButton
        Me.rbanswy = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.rbcsseabltrn = New System.Windows.Forms.RadioButton
        Me.rbcsseabltry = New System.Windows.Forms.RadioButton
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.rbcssepothsn = New System.Windows.Forms.RadioButton
        Me.rbcssepothsy = New System.Windows.Forms.RadioButton
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.rbcssesuscan = New System.Windows.Forms.RadioButton
        Me.rbcssesuscay = New System.Windows.Forms.RadioButton
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.rbcsse5yearn = New System.Windows.Forms.RadioButton
        Me.rbcsse5yeary = New System.Windows.Forms.RadioButton
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.txtosigcfbl = New System.Windows.Forms.RichTextBox
        Me.rbosigcfblp = New System.Windows.Forms.RadioButton
        Me.rbosigcfbli = New System.Windows.Forms.RadioButton
        Me.cbosigcfbl = New System.Windows.Forms.CheckBox
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.txtosigcfothd = New System.Windows.Forms.RichTextBox
        Me.rbosigcfothp = New System.Windows.Forms.RadioButton
        Me.rbosigcfothi = New System.Windows.Forms.RadioButton
        Me.cbosigcfoth = New System.Windows.Forms.CheckBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.txtosigcfexcd = New System.Windows.Forms.RichTextBox
        Me.rbosigcfexcp = New System.Windows.Forms.RadioButton
        Me.rbosigcfexci = New System.Windows.Forms.RadioButton
        Me.cbosigcfexc = New System.Windows.Forms.CheckBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.txtosigcfhsvd = New System.Windows.Forms.RichTextBox
        Me.rbosigcfhsvp = New System.Windows.Forms.RadioButton
        Me.rbosigcfhsvi = New System.Windows.Forms.RadioButton
        Me.cbosigcfhsv = New System.Windows.Forms.CheckBox
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.txtosigcfscrd = New System.Windows.Forms.RichTextBox
        Me.rbosigcfscrp = New System.Windows.Forms.RadioButton
        Me.rbosigcfscri = New System.Windows.Forms.RadioButton
        Me.cbosigcfscr = New System.Windows.Forms.CheckBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.txtosigcffstd = New System.Windows.Forms.RichTextBox
        Me.rbosigcffstp = New System.Windows.Forms.RadioButton
        Me.rbosigcffsti = New System.Windows.Forms.RadioButton
        Me.cbosigcffst = New System.Windows.Forms.CheckBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.txtosigcffisd = New System.Windows.Forms.RichTextBox
        Me.rbosigcffisp = New System.Windows.Forms.RadioButton
        Me.rbosigcffisi = New System.Windows.Forms.RadioButton
        Me.cbosigcffis = New System.Windows.Forms.CheckBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.txtosigcfhemd = New System.Windows.Forms.RichTextBox
        Me.rbosigcfhemp = New System.Windows.Forms.RadioButton
        Me.rbosigcfhemi = New System.Windows.Forms.RadioButton
        Me.cbosigcfhem = New System.Windows.Forms.CheckBox
        Me.rbosigcfno = New System.Windows.Forms.RadioButton
        Me.rbosigcfyes = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rbhraadno = New System.Windows.Forms.RadioButton
        Me.rbhraadyes = New System.Windows.Forms.RadioButton
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.txthraadother = New System.Windows.Forms.RichTextBox
        Me.cbhraadprola = New System.Windows.Forms.CheckBox
        Me.cbhraadbleed = New System.Windows.Forms.CheckBox
        Me.cbhraadstool = New System.Windows.Forms.CheckBox
        Me.cbhraaddiffu = New System.Windows.Forms.CheckBox
        Me.cbhraadpaint = New System.Windows.Forms.CheckBox
        Me.cbhraadhemor = New System.Windows.Forms.CheckBox
        Me.cbhraadswell = New System.Windows.Forms.CheckBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.rbingnndnc = New System.Windows.Forms.RadioButton
        Me.rbingnnno = New System.Windows.Forms.RadioButton
        Me.rbingnnyes = New System.Windows.Forms.RadioButton
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtingnnspeci = New System.Windows.Forms.RichTextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbdarenrmlna = New System.Windows.Forms.RadioButton
        Me.rbdarenrmlno = New System.Windows.Forms.RadioButton
        Me.rbdarenrmlye = New System.Windows.Forms.RadioButton
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtdaredescri = New System.Windows.Forms.RichTextBox
        Me.cbdaresuspca = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtdareother = New System.Windows.Forms.RichTextBox
        Me.cbdarehardma = New System.Windows.Forms.CheckBox
        Me.cbdareulcer = New System.Windows.Forms.CheckBox
        Me.cbdareindura = New System.Windows.Forms.CheckBox
        Me.cbdarethicke = New System.Windows.Forms.CheckBox
        Me.cbdaregranul = New System.Windows.Forms.CheckBox
        Me.cbdarewarty = New System.Windows.Forms.CheckBox
        Me.cbdareanalpa = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtresprosspe = New System.Windows.Forms.RichTextBox
        Me.rbresprosabs = New System.Windows.Forms.RadioButton
        Me.rbresprosina = New System.Windows.Forms.RadioButton
        Me.rbresprosabn = New System.Windows.Forms.RadioButton
        Me.rbresprosnor = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.txtaspother = New System.Windows.Forms.RichTextBox
        Me.cbasppainras = New System.Windows.Forms.CheckBox
        Me.cbasppainbow = New System.Windows.Forms.CheckBox
        Me.cbasplumprep = New System.Windows.Forms.CheckBox
        Me.cbaspbleedin = New System.Windows.Forms.CheckBox
        Me.cbaspitching = New System.Windows.Forms.CheckBox
        Me.cbaspirritat = New System.Windows.Forms.CheckBox
        Me.cbasppainord = New System.Windows.Forms.CheckBox
        Me.rbaspna = New System.Windows.Forms.RadioButton
        Me.rbaspno = New System.Windows.Forms.RadioButton
        Me.rbaspyes = New System.Windows.Forms.RadioButton
        Me.lblansw = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOKTop
        '
        Me.btnOKTop.Location = New System.Drawing.Point(581, 12)
        Me.btnOKTop.Name = "btnOKTop"
        Me.btnOKTop.Size = New System.Drawing.Size(75, 23)
        Me.btnOKTop.TabIndex = 92
        Me.btnOKTop.Text = "OK"
        Me.btnOKTop.UseVisualStyleBackColor = True
        '
        'btnCancelTop
        '
        Me.btnCancelTop.Location = New System.Drawing.Point(15, 12)
        Me.btnCancelTop.Name = "btnCancelTop"
        Me.btnCancelTop.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelTop.TabIndex = 93
        Me.btnCancelTop.Text = "Cancel"
        Me.btnCancelTop.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.GroupBox26)
        Me.Panel1.Controls.Add(Me.GroupBox30)
        Me.Panel1.Controls.Add(Me.GroupBox29)
        Me.Panel1.Controls.Add(Me.GroupBox27)
        Me.Panel1.Controls.Add(Me.GroupBox20)
        Me.Panel1.Controls.Add(Me.GroupBox11)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox8)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(12, 41)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(667, 638)
        Me.Panel1.TabIndex = 94
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.Button1)
        Me.GroupBox26.Location = New System.Drawing.Point(3, 913)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(641, 55)
        Me.GroupBox26.TabIndex = 129
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "6. Lesions / Cytology / Management Plan"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(13, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(622, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Lesions / Cytology / Management Plan"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.Label6)
        Me.GroupBox30.Controls.Add(Me.ddlExaminer1)
        Me.GroupBox30.Controls.Add(Me.lblVisitNumber)
        Me.GroupBox30.Controls.Add(Me.txtVisitNumber)
        Me.GroupBox30.Controls.Add(Me.mtxtdate)
        Me.GroupBox30.Controls.Add(Me.Label5)
        Me.GroupBox30.Controls.Add(Me.txtstudyid)
        Me.GroupBox30.Controls.Add(Me.Label4)
        Me.GroupBox30.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(641, 78)
        Me.GroupBox30.TabIndex = 123
        Me.GroupBox30.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "Examiner:"
        '
        'ddlExaminer1
        '
        Me.ddlExaminer1.FormattingEnabled = True
        Me.ddlExaminer1.Location = New System.Drawing.Point(65, 49)
        Me.ddlExaminer1.Name = "ddlExaminer1"
        Me.ddlExaminer1.Size = New System.Drawing.Size(150, 21)
        Me.ddlExaminer1.TabIndex = 56
        '
        'lblVisitNumber
        '
        Me.lblVisitNumber.AutoSize = True
        Me.lblVisitNumber.Location = New System.Drawing.Point(498, 26)
        Me.lblVisitNumber.Name = "lblVisitNumber"
        Me.lblVisitNumber.Size = New System.Drawing.Size(39, 13)
        Me.lblVisitNumber.TabIndex = 55
        Me.lblVisitNumber.Text = "Visit #:"
        '
        'txtVisitNumber
        '
        Me.txtVisitNumber.Location = New System.Drawing.Point(543, 23)
        Me.txtVisitNumber.Name = "txtVisitNumber"
        Me.txtVisitNumber.Size = New System.Drawing.Size(92, 20)
        Me.txtVisitNumber.TabIndex = 4
        '
        'mtxtdate
        '
        Me.mtxtdate.Checked = False
        Me.mtxtdate.CustomFormat = "M/d/yyyy"
        Me.mtxtdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mtxtdate.Location = New System.Drawing.Point(262, 23)
        Me.mtxtdate.Name = "mtxtdate"
        Me.mtxtdate.Size = New System.Drawing.Size(110, 20)
        Me.mtxtdate.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Study ID:"
        '
        'txtstudyid
        '
        Me.txtstudyid.Location = New System.Drawing.Point(65, 23)
        Me.txtstudyid.Name = "txtstudyid"
        Me.txtstudyid.Size = New System.Drawing.Size(150, 20)
        Me.txtstudyid.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(223, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Date:"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.txtcomments)
        Me.GroupBox29.Location = New System.Drawing.Point(3, 1931)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(641, 61)
        Me.GroupBox29.TabIndex = 135
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Comments"
        '
        'txtcomments
        '
        Me.txtcomments.Location = New System.Drawing.Point(9, 18)
        Me.txtcomments.Name = "txtcomments"
        Me.txtcomments.Size = New System.Drawing.Size(626, 33)
        Me.txtcomments.TabIndex = 123
        Me.txtcomments.Text = ""
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.lblansw)
        Me.GroupBox27.Controls.Add(Me.GroupBox28)
        Me.GroupBox27.Controls.Add(Me.rbanswn)
        Me.GroupBox27.Controls.Add(Me.rbanswy)
        Me.GroupBox27.Controls.Add(Me.Label3)
        Me.GroupBox27.Location = New System.Drawing.Point(3, 87)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(641, 145)
        Me.GroupBox27.TabIndex = 124
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "1. Were all two anal swabs collected as required?"
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.txtansspec)
        Me.GroupBox28.Location = New System.Drawing.Point(9, 70)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox28.TabIndex = 10
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "If No, specify"
        '
        'txtansspec
        '
        Me.txtansspec.Enabled = False
        Me.txtansspec.Location = New System.Drawing.Point(6, 19)
        Me.txtansspec.Name = "txtansspec"
        Me.txtansspec.Size = New System.Drawing.Size(614, 33)
        Me.txtansspec.TabIndex = 11
        Me.txtansspec.Text = ""
        '
        'rbanswn
        '
        Me.rbanswn.AutoSize = True
        Me.rbanswn.Location = New System.Drawing.Point(123, 32)
        Me.rbanswn.Name = "rbanswn"
        Me.rbanswn.Size = New System.Drawing.Size(39, 17)
        Me.rbanswn.TabIndex = 9
        Me.rbanswn.TabStop = True
        Me.rbanswn.Text = "No"
        Me.rbanswn.UseVisualStyleBackColor = True
        '
        'rbanswy
        '
        Me.rbanswy.AutoSize = True
        Me.rbanswy.Location = New System.Drawing.Point(13, 32)
        Me.rbanswy.Name = "rbanswy"
        Me.rbanswy.Size = New System.Drawing.Size(43, 17)
        Me.rbanswy.TabIndex = 8
        Me.rbanswy.TabStop = True
        Me.rbanswy.Text = "Yes"
        Me.rbanswy.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(396, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "(Swabs may be collected at the randomization visit if not collected at screening " & _
            "visit)"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.GroupBox24)
        Me.GroupBox20.Controls.Add(Me.GroupBox23)
        Me.GroupBox20.Controls.Add(Me.GroupBox21)
        Me.GroupBox20.Controls.Add(Me.GroupBox22)
        Me.GroupBox20.Location = New System.Drawing.Point(3, 1678)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(641, 247)
        Me.GroupBox20.TabIndex = 134
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "9. Clinical Summary for Screening Exam. In the examining clinician's opinion"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.TextBox1)
        Me.GroupBox24.Controls.Add(Me.rbcsseabltrn)
        Me.GroupBox24.Controls.Add(Me.rbcsseabltry)
        Me.GroupBox24.Location = New System.Drawing.Point(13, 169)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(622, 68)
        Me.GroupBox24.TabIndex = 118
        Me.GroupBox24.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(70, 18)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(433, 41)
        Me.TextBox1.TabIndex = 119
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rbcsseabltrn
        '
        Me.rbcsseabltrn.AutoSize = True
        Me.rbcsseabltrn.Location = New System.Drawing.Point(573, 28)
        Me.rbcsseabltrn.Name = "rbcsseabltrn"
        Me.rbcsseabltrn.Size = New System.Drawing.Size(39, 17)
        Me.rbcsseabltrn.TabIndex = 121
        Me.rbcsseabltrn.TabStop = True
        Me.rbcsseabltrn.Text = "No"
        Me.rbcsseabltrn.UseVisualStyleBackColor = True
        '
        'rbcsseabltry
        '
        Me.rbcsseabltry.AutoSize = True
        Me.rbcsseabltry.Location = New System.Drawing.Point(524, 28)
        Me.rbcsseabltry.Name = "rbcsseabltry"
        Me.rbcsseabltry.Size = New System.Drawing.Size(43, 17)
        Me.rbcsseabltry.TabIndex = 120
        Me.rbcsseabltry.TabStop = True
        Me.rbcsseabltry.Text = "Yes"
        Me.rbcsseabltry.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.TextBox2)
        Me.GroupBox23.Controls.Add(Me.rbcssepothsn)
        Me.GroupBox23.Controls.Add(Me.rbcssepothsy)
        Me.GroupBox23.Location = New System.Drawing.Point(13, 111)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(622, 52)
        Me.GroupBox23.TabIndex = 114
        Me.GroupBox23.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Location = New System.Drawing.Point(70, 17)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(433, 29)
        Me.TextBox2.TabIndex = 115
        Me.TextBox2.Text = "Does the patient have potential HSIL with lesions that can be followed and observ" & _
            "ed for 5 years? (e.g. not obscured by folds, prolapsing, or diffuse warts and ca" & _
            "n be well-visualized)?"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rbcssepothsn
        '
        Me.rbcssepothsn.AutoSize = True
        Me.rbcssepothsn.Location = New System.Drawing.Point(573, 19)
        Me.rbcssepothsn.Name = "rbcssepothsn"
        Me.rbcssepothsn.Size = New System.Drawing.Size(39, 17)
        Me.rbcssepothsn.TabIndex = 117
        Me.rbcssepothsn.TabStop = True
        Me.rbcssepothsn.Text = "No"
        Me.rbcssepothsn.UseVisualStyleBackColor = True
        '
        'rbcssepothsy
        '
        Me.rbcssepothsy.AutoSize = True
        Me.rbcssepothsy.Location = New System.Drawing.Point(524, 19)
        Me.rbcssepothsy.Name = "rbcssepothsy"
        Me.rbcssepothsy.Size = New System.Drawing.Size(43, 17)
        Me.rbcssepothsy.TabIndex = 116
        Me.rbcssepothsy.TabStop = True
        Me.rbcssepothsy.Text = "Yes"
        Me.rbcssepothsy.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.TextBox3)
        Me.GroupBox21.Controls.Add(Me.rbcssesuscan)
        Me.GroupBox21.Controls.Add(Me.rbcssesuscay)
        Me.GroupBox21.Location = New System.Drawing.Point(13, 19)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(622, 40)
        Me.GroupBox21.TabIndex = 106
        Me.GroupBox21.TabStop = False
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Location = New System.Drawing.Point(70, 19)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(433, 19)
        Me.TextBox3.TabIndex = 116
        Me.TextBox3.Text = "Is the exam clinically suspicious for cancer?"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rbcssesuscan
        '
        Me.rbcssesuscan.AutoSize = True
        Me.rbcssesuscan.Location = New System.Drawing.Point(573, 17)
        Me.rbcssesuscan.Name = "rbcssesuscan"
        Me.rbcssesuscan.Size = New System.Drawing.Size(39, 17)
        Me.rbcssesuscan.TabIndex = 109
        Me.rbcssesuscan.TabStop = True
        Me.rbcssesuscan.Text = "No"
        Me.rbcssesuscan.UseVisualStyleBackColor = True
        '
        'rbcssesuscay
        '
        Me.rbcssesuscay.AutoSize = True
        Me.rbcssesuscay.Location = New System.Drawing.Point(524, 17)
        Me.rbcssesuscay.Name = "rbcssesuscay"
        Me.rbcssesuscay.Size = New System.Drawing.Size(43, 17)
        Me.rbcssesuscay.TabIndex = 108
        Me.rbcssesuscay.TabStop = True
        Me.rbcssesuscay.Text = "Yes"
        Me.rbcssesuscay.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.TextBox4)
        Me.GroupBox22.Controls.Add(Me.rbcsse5yearn)
        Me.GroupBox22.Controls.Add(Me.rbcsse5yeary)
        Me.GroupBox22.Location = New System.Drawing.Point(13, 65)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(622, 40)
        Me.GroupBox22.TabIndex = 110
        Me.GroupBox22.TabStop = False
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Location = New System.Drawing.Point(70, 19)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(433, 15)
        Me.TextBox4.TabIndex = 116
        Me.TextBox4.Text = "Is the patient able to be followed for at leaste 5 years?"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rbcsse5yearn
        '
        Me.rbcsse5yearn.AutoSize = True
        Me.rbcsse5yearn.Location = New System.Drawing.Point(573, 17)
        Me.rbcsse5yearn.Name = "rbcsse5yearn"
        Me.rbcsse5yearn.Size = New System.Drawing.Size(39, 17)
        Me.rbcsse5yearn.TabIndex = 113
        Me.rbcsse5yearn.TabStop = True
        Me.rbcsse5yearn.Text = "No"
        Me.rbcsse5yearn.UseVisualStyleBackColor = True
        '
        'rbcsse5yeary
        '
        Me.rbcsse5yeary.AutoSize = True
        Me.rbcsse5yeary.Location = New System.Drawing.Point(524, 17)
        Me.rbcsse5yeary.Name = "rbcsse5yeary"
        Me.rbcsse5yeary.Size = New System.Drawing.Size(43, 17)
        Me.rbcsse5yeary.TabIndex = 112
        Me.rbcsse5yeary.TabStop = True
        Me.rbcsse5yeary.Text = "Yes"
        Me.rbcsse5yeary.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.GroupBox25)
        Me.GroupBox11.Controls.Add(Me.GroupBox19)
        Me.GroupBox11.Controls.Add(Me.GroupBox16)
        Me.GroupBox11.Controls.Add(Me.GroupBox17)
        Me.GroupBox11.Controls.Add(Me.GroupBox18)
        Me.GroupBox11.Controls.Add(Me.GroupBox15)
        Me.GroupBox11.Controls.Add(Me.GroupBox14)
        Me.GroupBox11.Controls.Add(Me.GroupBox13)
        Me.GroupBox11.Controls.Add(Me.rbosigcfno)
        Me.GroupBox11.Controls.Add(Me.rbosigcfyes)
        Me.GroupBox11.Location = New System.Drawing.Point(3, 1145)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(641, 527)
        Me.GroupBox11.TabIndex = 131
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "8. Other significant clinical findings"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.txtosigcfbl)
        Me.GroupBox25.Controls.Add(Me.rbosigcfblp)
        Me.GroupBox25.Controls.Add(Me.rbosigcfbli)
        Me.GroupBox25.Controls.Add(Me.cbosigcfbl)
        Me.GroupBox25.Location = New System.Drawing.Point(13, 39)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox25.TabIndex = 101
        Me.GroupBox25.TabStop = False
        '
        'txtosigcfbl
        '
        Me.txtosigcfbl.Location = New System.Drawing.Point(243, 19)
        Me.txtosigcfbl.Name = "txtosigcfbl"
        Me.txtosigcfbl.Size = New System.Drawing.Size(373, 33)
        Me.txtosigcfbl.TabIndex = 74
        Me.txtosigcfbl.Text = ""
        '
        'rbosigcfblp
        '
        Me.rbosigcfblp.AutoSize = True
        Me.rbosigcfblp.Location = New System.Drawing.Point(172, 26)
        Me.rbosigcfblp.Name = "rbosigcfblp"
        Me.rbosigcfblp.Size = New System.Drawing.Size(63, 17)
        Me.rbosigcfblp.TabIndex = 73
        Me.rbosigcfblp.TabStop = True
        Me.rbosigcfblp.Text = "Perianal"
        Me.rbosigcfblp.UseVisualStyleBackColor = True
        '
        'rbosigcfbli
        '
        Me.rbosigcfbli.AutoSize = True
        Me.rbosigcfbli.Location = New System.Drawing.Point(97, 26)
        Me.rbosigcfbli.Name = "rbosigcfbli"
        Me.rbosigcfbli.Size = New System.Drawing.Size(69, 17)
        Me.rbosigcfbli.TabIndex = 72
        Me.rbosigcfbli.TabStop = True
        Me.rbosigcfbli.Text = "Intra-anal"
        Me.rbosigcfbli.UseVisualStyleBackColor = True
        '
        'cbosigcfbl
        '
        Me.cbosigcfbl.AutoSize = True
        Me.cbosigcfbl.Location = New System.Drawing.Point(6, 26)
        Me.cbosigcfbl.Name = "cbosigcfbl"
        Me.cbosigcfbl.Size = New System.Drawing.Size(67, 17)
        Me.cbosigcfbl.TabIndex = 71
        Me.cbosigcfbl.Text = "Bleeding"
        Me.cbosigcfbl.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.txtosigcfothd)
        Me.GroupBox19.Controls.Add(Me.rbosigcfothp)
        Me.GroupBox19.Controls.Add(Me.rbosigcfothi)
        Me.GroupBox19.Controls.Add(Me.cbosigcfoth)
        Me.GroupBox19.Location = New System.Drawing.Point(13, 458)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox19.TabIndex = 100
        Me.GroupBox19.TabStop = False
        '
        'txtosigcfothd
        '
        Me.txtosigcfothd.Location = New System.Drawing.Point(243, 19)
        Me.txtosigcfothd.Name = "txtosigcfothd"
        Me.txtosigcfothd.Size = New System.Drawing.Size(373, 33)
        Me.txtosigcfothd.TabIndex = 104
        Me.txtosigcfothd.Text = ""
        '
        'rbosigcfothp
        '
        Me.rbosigcfothp.AutoSize = True
        Me.rbosigcfothp.Location = New System.Drawing.Point(172, 26)
        Me.rbosigcfothp.Name = "rbosigcfothp"
        Me.rbosigcfothp.Size = New System.Drawing.Size(63, 17)
        Me.rbosigcfothp.TabIndex = 103
        Me.rbosigcfothp.TabStop = True
        Me.rbosigcfothp.Text = "Perianal"
        Me.rbosigcfothp.UseVisualStyleBackColor = True
        '
        'rbosigcfothi
        '
        Me.rbosigcfothi.AutoSize = True
        Me.rbosigcfothi.Location = New System.Drawing.Point(97, 26)
        Me.rbosigcfothi.Name = "rbosigcfothi"
        Me.rbosigcfothi.Size = New System.Drawing.Size(69, 17)
        Me.rbosigcfothi.TabIndex = 102
        Me.rbosigcfothi.TabStop = True
        Me.rbosigcfothi.Text = "Intra-anal"
        Me.rbosigcfothi.UseVisualStyleBackColor = True
        '
        'cbosigcfoth
        '
        Me.cbosigcfoth.AutoSize = True
        Me.cbosigcfoth.Location = New System.Drawing.Point(6, 26)
        Me.cbosigcfoth.Name = "cbosigcfoth"
        Me.cbosigcfoth.Size = New System.Drawing.Size(52, 17)
        Me.cbosigcfoth.TabIndex = 101
        Me.cbosigcfoth.Text = "Other"
        Me.cbosigcfoth.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.txtosigcfexcd)
        Me.GroupBox16.Controls.Add(Me.rbosigcfexcp)
        Me.GroupBox16.Controls.Add(Me.rbosigcfexci)
        Me.GroupBox16.Controls.Add(Me.cbosigcfexc)
        Me.GroupBox16.Location = New System.Drawing.Point(13, 398)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox16.TabIndex = 95
        Me.GroupBox16.TabStop = False
        '
        'txtosigcfexcd
        '
        Me.txtosigcfexcd.Location = New System.Drawing.Point(243, 19)
        Me.txtosigcfexcd.Name = "txtosigcfexcd"
        Me.txtosigcfexcd.Size = New System.Drawing.Size(373, 33)
        Me.txtosigcfexcd.TabIndex = 99
        Me.txtosigcfexcd.Text = ""
        '
        'rbosigcfexcp
        '
        Me.rbosigcfexcp.AutoSize = True
        Me.rbosigcfexcp.Location = New System.Drawing.Point(172, 26)
        Me.rbosigcfexcp.Name = "rbosigcfexcp"
        Me.rbosigcfexcp.Size = New System.Drawing.Size(63, 17)
        Me.rbosigcfexcp.TabIndex = 98
        Me.rbosigcfexcp.TabStop = True
        Me.rbosigcfexcp.Text = "Perianal"
        Me.rbosigcfexcp.UseVisualStyleBackColor = True
        '
        'rbosigcfexci
        '
        Me.rbosigcfexci.AutoSize = True
        Me.rbosigcfexci.Location = New System.Drawing.Point(97, 26)
        Me.rbosigcfexci.Name = "rbosigcfexci"
        Me.rbosigcfexci.Size = New System.Drawing.Size(69, 17)
        Me.rbosigcfexci.TabIndex = 97
        Me.rbosigcfexci.TabStop = True
        Me.rbosigcfexci.Text = "Intra-anal"
        Me.rbosigcfexci.UseVisualStyleBackColor = True
        '
        'cbosigcfexc
        '
        Me.cbosigcfexc.AutoSize = True
        Me.cbosigcfexc.Location = New System.Drawing.Point(6, 26)
        Me.cbosigcfexc.Name = "cbosigcfexc"
        Me.cbosigcfexc.Size = New System.Drawing.Size(78, 17)
        Me.cbosigcfexc.TabIndex = 96
        Me.cbosigcfexc.Text = "Excoriation"
        Me.cbosigcfexc.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.txtosigcfhsvd)
        Me.GroupBox17.Controls.Add(Me.rbosigcfhsvp)
        Me.GroupBox17.Controls.Add(Me.rbosigcfhsvi)
        Me.GroupBox17.Controls.Add(Me.cbosigcfhsv)
        Me.GroupBox17.Location = New System.Drawing.Point(13, 338)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox17.TabIndex = 90
        Me.GroupBox17.TabStop = False
        '
        'txtosigcfhsvd
        '
        Me.txtosigcfhsvd.Location = New System.Drawing.Point(243, 19)
        Me.txtosigcfhsvd.Name = "txtosigcfhsvd"
        Me.txtosigcfhsvd.Size = New System.Drawing.Size(373, 33)
        Me.txtosigcfhsvd.TabIndex = 94
        Me.txtosigcfhsvd.Text = ""
        '
        'rbosigcfhsvp
        '
        Me.rbosigcfhsvp.AutoSize = True
        Me.rbosigcfhsvp.Location = New System.Drawing.Point(172, 26)
        Me.rbosigcfhsvp.Name = "rbosigcfhsvp"
        Me.rbosigcfhsvp.Size = New System.Drawing.Size(63, 17)
        Me.rbosigcfhsvp.TabIndex = 93
        Me.rbosigcfhsvp.TabStop = True
        Me.rbosigcfhsvp.Text = "Perianal"
        Me.rbosigcfhsvp.UseVisualStyleBackColor = True
        '
        'rbosigcfhsvi
        '
        Me.rbosigcfhsvi.AutoSize = True
        Me.rbosigcfhsvi.Location = New System.Drawing.Point(97, 26)
        Me.rbosigcfhsvi.Name = "rbosigcfhsvi"
        Me.rbosigcfhsvi.Size = New System.Drawing.Size(69, 17)
        Me.rbosigcfhsvi.TabIndex = 92
        Me.rbosigcfhsvi.TabStop = True
        Me.rbosigcfhsvi.Text = "Intra-anal"
        Me.rbosigcfhsvi.UseVisualStyleBackColor = True
        '
        'cbosigcfhsv
        '
        Me.cbosigcfhsv.AutoSize = True
        Me.cbosigcfhsv.Location = New System.Drawing.Point(6, 26)
        Me.cbosigcfhsv.Name = "cbosigcfhsv"
        Me.cbosigcfhsv.Size = New System.Drawing.Size(48, 17)
        Me.cbosigcfhsv.TabIndex = 91
        Me.cbosigcfhsv.Text = "HSV"
        Me.cbosigcfhsv.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.txtosigcfscrd)
        Me.GroupBox18.Controls.Add(Me.rbosigcfscrp)
        Me.GroupBox18.Controls.Add(Me.rbosigcfscri)
        Me.GroupBox18.Controls.Add(Me.cbosigcfscr)
        Me.GroupBox18.Location = New System.Drawing.Point(13, 278)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox18.TabIndex = 85
        Me.GroupBox18.TabStop = False
        '
        'txtosigcfscrd
        '
        Me.txtosigcfscrd.Location = New System.Drawing.Point(243, 19)
        Me.txtosigcfscrd.Name = "txtosigcfscrd"
        Me.txtosigcfscrd.Size = New System.Drawing.Size(373, 33)
        Me.txtosigcfscrd.TabIndex = 89
        Me.txtosigcfscrd.Text = ""
        '
        'rbosigcfscrp
        '
        Me.rbosigcfscrp.AutoSize = True
        Me.rbosigcfscrp.Location = New System.Drawing.Point(172, 26)
        Me.rbosigcfscrp.Name = "rbosigcfscrp"
        Me.rbosigcfscrp.Size = New System.Drawing.Size(63, 17)
        Me.rbosigcfscrp.TabIndex = 88
        Me.rbosigcfscrp.TabStop = True
        Me.rbosigcfscrp.Text = "Perianal"
        Me.rbosigcfscrp.UseVisualStyleBackColor = True
        '
        'rbosigcfscri
        '
        Me.rbosigcfscri.AutoSize = True
        Me.rbosigcfscri.Location = New System.Drawing.Point(97, 26)
        Me.rbosigcfscri.Name = "rbosigcfscri"
        Me.rbosigcfscri.Size = New System.Drawing.Size(69, 17)
        Me.rbosigcfscri.TabIndex = 87
        Me.rbosigcfscri.TabStop = True
        Me.rbosigcfscri.Text = "Intra-anal"
        Me.rbosigcfscri.UseVisualStyleBackColor = True
        '
        'cbosigcfscr
        '
        Me.cbosigcfscr.AutoSize = True
        Me.cbosigcfscr.Location = New System.Drawing.Point(6, 26)
        Me.cbosigcfscr.Name = "cbosigcfscr"
        Me.cbosigcfscr.Size = New System.Drawing.Size(48, 17)
        Me.cbosigcfscr.TabIndex = 86
        Me.cbosigcfscr.Text = "Scar"
        Me.cbosigcfscr.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.txtosigcffstd)
        Me.GroupBox15.Controls.Add(Me.rbosigcffstp)
        Me.GroupBox15.Controls.Add(Me.rbosigcffsti)
        Me.GroupBox15.Controls.Add(Me.cbosigcffst)
        Me.GroupBox15.Location = New System.Drawing.Point(13, 218)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox15.TabIndex = 80
        Me.GroupBox15.TabStop = False
        '
        'txtosigcffstd
        '
        Me.txtosigcffstd.Location = New System.Drawing.Point(243, 19)
        Me.txtosigcffstd.Name = "txtosigcffstd"
        Me.txtosigcffstd.Size = New System.Drawing.Size(373, 33)
        Me.txtosigcffstd.TabIndex = 84
        Me.txtosigcffstd.Text = ""
        '
        'rbosigcffstp
        '
        Me.rbosigcffstp.AutoSize = True
        Me.rbosigcffstp.Location = New System.Drawing.Point(172, 26)
        Me.rbosigcffstp.Name = "rbosigcffstp"
        Me.rbosigcffstp.Size = New System.Drawing.Size(63, 17)
        Me.rbosigcffstp.TabIndex = 83
        Me.rbosigcffstp.TabStop = True
        Me.rbosigcffstp.Text = "Perianal"
        Me.rbosigcffstp.UseVisualStyleBackColor = True
        '
        'rbosigcffsti
        '
        Me.rbosigcffsti.AutoSize = True
        Me.rbosigcffsti.Location = New System.Drawing.Point(97, 26)
        Me.rbosigcffsti.Name = "rbosigcffsti"
        Me.rbosigcffsti.Size = New System.Drawing.Size(69, 17)
        Me.rbosigcffsti.TabIndex = 82
        Me.rbosigcffsti.TabStop = True
        Me.rbosigcffsti.Text = "Intra-anal"
        Me.rbosigcffsti.UseVisualStyleBackColor = True
        '
        'cbosigcffst
        '
        Me.cbosigcffst.AutoSize = True
        Me.cbosigcffst.Location = New System.Drawing.Point(6, 26)
        Me.cbosigcffst.Name = "cbosigcffst"
        Me.cbosigcffst.Size = New System.Drawing.Size(56, 17)
        Me.cbosigcffst.TabIndex = 81
        Me.cbosigcffst.Text = "Fistula"
        Me.cbosigcffst.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.txtosigcffisd)
        Me.GroupBox14.Controls.Add(Me.rbosigcffisp)
        Me.GroupBox14.Controls.Add(Me.rbosigcffisi)
        Me.GroupBox14.Controls.Add(Me.cbosigcffis)
        Me.GroupBox14.Location = New System.Drawing.Point(13, 158)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox14.TabIndex = 75
        Me.GroupBox14.TabStop = False
        '
        'txtosigcffisd
        '
        Me.txtosigcffisd.Location = New System.Drawing.Point(243, 19)
        Me.txtosigcffisd.Name = "txtosigcffisd"
        Me.txtosigcffisd.Size = New System.Drawing.Size(373, 33)
        Me.txtosigcffisd.TabIndex = 79
        Me.txtosigcffisd.Text = ""
        '
        'rbosigcffisp
        '
        Me.rbosigcffisp.AutoSize = True
        Me.rbosigcffisp.Location = New System.Drawing.Point(172, 26)
        Me.rbosigcffisp.Name = "rbosigcffisp"
        Me.rbosigcffisp.Size = New System.Drawing.Size(63, 17)
        Me.rbosigcffisp.TabIndex = 78
        Me.rbosigcffisp.TabStop = True
        Me.rbosigcffisp.Text = "Perianal"
        Me.rbosigcffisp.UseVisualStyleBackColor = True
        '
        'rbosigcffisi
        '
        Me.rbosigcffisi.AutoSize = True
        Me.rbosigcffisi.Location = New System.Drawing.Point(97, 26)
        Me.rbosigcffisi.Name = "rbosigcffisi"
        Me.rbosigcffisi.Size = New System.Drawing.Size(69, 17)
        Me.rbosigcffisi.TabIndex = 77
        Me.rbosigcffisi.TabStop = True
        Me.rbosigcffisi.Text = "Intra-anal"
        Me.rbosigcffisi.UseVisualStyleBackColor = True
        '
        'cbosigcffis
        '
        Me.cbosigcffis.AutoSize = True
        Me.cbosigcffis.Location = New System.Drawing.Point(6, 26)
        Me.cbosigcffis.Name = "cbosigcffis"
        Me.cbosigcffis.Size = New System.Drawing.Size(59, 17)
        Me.cbosigcffis.TabIndex = 76
        Me.cbosigcffis.Text = "Fissure"
        Me.cbosigcffis.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.txtosigcfhemd)
        Me.GroupBox13.Controls.Add(Me.rbosigcfhemp)
        Me.GroupBox13.Controls.Add(Me.rbosigcfhemi)
        Me.GroupBox13.Controls.Add(Me.cbosigcfhem)
        Me.GroupBox13.Location = New System.Drawing.Point(13, 98)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox13.TabIndex = 70
        Me.GroupBox13.TabStop = False
        '
        'txtosigcfhemd
        '
        Me.txtosigcfhemd.Location = New System.Drawing.Point(243, 19)
        Me.txtosigcfhemd.Name = "txtosigcfhemd"
        Me.txtosigcfhemd.Size = New System.Drawing.Size(373, 33)
        Me.txtosigcfhemd.TabIndex = 74
        Me.txtosigcfhemd.Text = ""
        '
        'rbosigcfhemp
        '
        Me.rbosigcfhemp.AutoSize = True
        Me.rbosigcfhemp.Location = New System.Drawing.Point(172, 26)
        Me.rbosigcfhemp.Name = "rbosigcfhemp"
        Me.rbosigcfhemp.Size = New System.Drawing.Size(63, 17)
        Me.rbosigcfhemp.TabIndex = 73
        Me.rbosigcfhemp.TabStop = True
        Me.rbosigcfhemp.Text = "Perianal"
        Me.rbosigcfhemp.UseVisualStyleBackColor = True
        '
        'rbosigcfhemi
        '
        Me.rbosigcfhemi.AutoSize = True
        Me.rbosigcfhemi.Location = New System.Drawing.Point(97, 26)
        Me.rbosigcfhemi.Name = "rbosigcfhemi"
        Me.rbosigcfhemi.Size = New System.Drawing.Size(69, 17)
        Me.rbosigcfhemi.TabIndex = 72
        Me.rbosigcfhemi.TabStop = True
        Me.rbosigcfhemi.Text = "Intra-anal"
        Me.rbosigcfhemi.UseVisualStyleBackColor = True
        '
        'cbosigcfhem
        '
        Me.cbosigcfhem.AutoSize = True
        Me.cbosigcfhem.Location = New System.Drawing.Point(6, 26)
        Me.cbosigcfhem.Name = "cbosigcfhem"
        Me.cbosigcfhem.Size = New System.Drawing.Size(85, 17)
        Me.cbosigcfhem.TabIndex = 71
        Me.cbosigcfhem.Text = "Hemorrhoids"
        Me.cbosigcfhem.UseVisualStyleBackColor = True
        '
        'rbosigcfno
        '
        Me.rbosigcfno.AutoSize = True
        Me.rbosigcfno.Location = New System.Drawing.Point(253, 19)
        Me.rbosigcfno.Name = "rbosigcfno"
        Me.rbosigcfno.Size = New System.Drawing.Size(39, 17)
        Me.rbosigcfno.TabIndex = 69
        Me.rbosigcfno.TabStop = True
        Me.rbosigcfno.Text = "No"
        Me.rbosigcfno.UseVisualStyleBackColor = True
        '
        'rbosigcfyes
        '
        Me.rbosigcfyes.AutoSize = True
        Me.rbosigcfyes.Location = New System.Drawing.Point(13, 19)
        Me.rbosigcfyes.Name = "rbosigcfyes"
        Me.rbosigcfyes.Size = New System.Drawing.Size(189, 17)
        Me.rbosigcfyes.TabIndex = 68
        Me.rbosigcfyes.TabStop = True
        Me.rbosigcfyes.Text = "Yes   (If Yes, select findings below)"
        Me.rbosigcfyes.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbhraadno)
        Me.GroupBox3.Controls.Add(Me.rbhraadyes)
        Me.GroupBox3.Controls.Add(Me.GroupBox12)
        Me.GroupBox3.Controls.Add(Me.cbhraadprola)
        Me.GroupBox3.Controls.Add(Me.cbhraadbleed)
        Me.GroupBox3.Controls.Add(Me.cbhraadstool)
        Me.GroupBox3.Controls.Add(Me.cbhraaddiffu)
        Me.GroupBox3.Controls.Add(Me.cbhraadpaint)
        Me.GroupBox3.Controls.Add(Me.cbhraadhemor)
        Me.GroupBox3.Controls.Add(Me.cbhraadswell)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 974)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(641, 165)
        Me.GroupBox3.TabIndex = 130
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "7. Was HRA exam adequate"
        '
        'rbhraadno
        '
        Me.rbhraadno.AutoSize = True
        Me.rbhraadno.Location = New System.Drawing.Point(88, 19)
        Me.rbhraadno.Name = "rbhraadno"
        Me.rbhraadno.Size = New System.Drawing.Size(133, 17)
        Me.rbhraadno.TabIndex = 57
        Me.rbhraadno.TabStop = True
        Me.rbhraadno.Text = "No   (If No, select why)"
        Me.rbhraadno.UseVisualStyleBackColor = True
        '
        'rbhraadyes
        '
        Me.rbhraadyes.AutoSize = True
        Me.rbhraadyes.Location = New System.Drawing.Point(13, 19)
        Me.rbhraadyes.Name = "rbhraadyes"
        Me.rbhraadyes.Size = New System.Drawing.Size(43, 17)
        Me.rbhraadyes.TabIndex = 56
        Me.rbhraadyes.TabStop = True
        Me.rbhraadyes.Text = "Yes"
        Me.rbhraadyes.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txthraadother)
        Me.GroupBox12.Location = New System.Drawing.Point(13, 94)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(622, 62)
        Me.GroupBox12.TabIndex = 65
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Other"
        '
        'txthraadother
        '
        Me.txthraadother.Location = New System.Drawing.Point(6, 19)
        Me.txthraadother.Name = "txthraadother"
        Me.txthraadother.Size = New System.Drawing.Size(610, 33)
        Me.txthraadother.TabIndex = 66
        Me.txthraadother.Text = ""
        '
        'cbhraadprola
        '
        Me.cbhraadprola.AutoSize = True
        Me.cbhraadprola.Location = New System.Drawing.Point(175, 71)
        Me.cbhraadprola.Name = "cbhraadprola"
        Me.cbhraadprola.Size = New System.Drawing.Size(75, 17)
        Me.cbhraadprola.TabIndex = 63
        Me.cbhraadprola.Text = "Prolapsing"
        Me.cbhraadprola.UseVisualStyleBackColor = True
        '
        'cbhraadbleed
        '
        Me.cbhraadbleed.AutoSize = True
        Me.cbhraadbleed.Location = New System.Drawing.Point(302, 48)
        Me.cbhraadbleed.Name = "cbhraadbleed"
        Me.cbhraadbleed.Size = New System.Drawing.Size(67, 17)
        Me.cbhraadbleed.TabIndex = 60
        Me.cbhraadbleed.Text = "Bleeding"
        Me.cbhraadbleed.UseVisualStyleBackColor = True
        '
        'cbhraadstool
        '
        Me.cbhraadstool.AutoSize = True
        Me.cbhraadstool.Location = New System.Drawing.Point(175, 48)
        Me.cbhraadstool.Name = "cbhraadstool"
        Me.cbhraadstool.Size = New System.Drawing.Size(50, 17)
        Me.cbhraadstool.TabIndex = 59
        Me.cbhraadstool.Text = "Stool"
        Me.cbhraadstool.UseVisualStyleBackColor = True
        '
        'cbhraaddiffu
        '
        Me.cbhraaddiffu.AutoSize = True
        Me.cbhraaddiffu.Location = New System.Drawing.Point(302, 71)
        Me.cbhraaddiffu.Name = "cbhraaddiffu"
        Me.cbhraaddiffu.Size = New System.Drawing.Size(87, 17)
        Me.cbhraaddiffu.TabIndex = 64
        Me.cbhraaddiffu.Text = "Diffuse warts"
        Me.cbhraaddiffu.UseVisualStyleBackColor = True
        '
        'cbhraadpaint
        '
        Me.cbhraadpaint.AutoSize = True
        Me.cbhraadpaint.Location = New System.Drawing.Point(13, 71)
        Me.cbhraadpaint.Name = "cbhraadpaint"
        Me.cbhraadpaint.Size = New System.Drawing.Size(136, 17)
        Me.cbhraadpaint.TabIndex = 62
        Me.cbhraadpaint.Text = "Pain/Unable to tolerate"
        Me.cbhraadpaint.UseVisualStyleBackColor = True
        '
        'cbhraadhemor
        '
        Me.cbhraadhemor.AutoSize = True
        Me.cbhraadhemor.Location = New System.Drawing.Point(433, 48)
        Me.cbhraadhemor.Name = "cbhraadhemor"
        Me.cbhraadhemor.Size = New System.Drawing.Size(85, 17)
        Me.cbhraadhemor.TabIndex = 61
        Me.cbhraadhemor.Text = "Hemorrhoids"
        Me.cbhraadhemor.UseVisualStyleBackColor = True
        '
        'cbhraadswell
        '
        Me.cbhraadswell.AutoSize = True
        Me.cbhraadswell.Location = New System.Drawing.Point(13, 48)
        Me.cbhraadswell.Name = "cbhraadswell"
        Me.cbhraadswell.Size = New System.Drawing.Size(65, 17)
        Me.cbhraadswell.TabIndex = 58
        Me.cbhraadswell.Text = "Swelling"
        Me.cbhraadswell.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rbingnndnc)
        Me.GroupBox8.Controls.Add(Me.rbingnnno)
        Me.GroupBox8.Controls.Add(Me.rbingnnyes)
        Me.GroupBox8.Controls.Add(Me.GroupBox9)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 792)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(641, 115)
        Me.GroupBox8.TabIndex = 128
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "5. Inguinal nodes normal"
        '
        'rbingnndnc
        '
        Me.rbingnndnc.AutoSize = True
        Me.rbingnndnc.Location = New System.Drawing.Point(281, 19)
        Me.rbingnndnc.Name = "rbingnndnc"
        Me.rbingnndnc.Size = New System.Drawing.Size(115, 17)
        Me.rbingnndnc.TabIndex = 51
        Me.rbingnndnc.TabStop = True
        Me.rbingnndnc.Text = "Data Not Collected"
        Me.rbingnndnc.UseVisualStyleBackColor = True
        '
        'rbingnnno
        '
        Me.rbingnnno.AutoSize = True
        Me.rbingnnno.Location = New System.Drawing.Point(152, 19)
        Me.rbingnnno.Name = "rbingnnno"
        Me.rbingnnno.Size = New System.Drawing.Size(39, 17)
        Me.rbingnnno.TabIndex = 50
        Me.rbingnnno.TabStop = True
        Me.rbingnnno.Text = "No"
        Me.rbingnnno.UseVisualStyleBackColor = True
        '
        'rbingnnyes
        '
        Me.rbingnnyes.AutoSize = True
        Me.rbingnnyes.Location = New System.Drawing.Point(13, 19)
        Me.rbingnnyes.Name = "rbingnnyes"
        Me.rbingnnyes.Size = New System.Drawing.Size(43, 17)
        Me.rbingnnyes.TabIndex = 49
        Me.rbingnnyes.TabStop = True
        Me.rbingnnyes.Text = "Yes"
        Me.rbingnnyes.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtingnnspeci)
        Me.GroupBox9.Location = New System.Drawing.Point(13, 42)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(622, 63)
        Me.GroupBox9.TabIndex = 52
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "If No, data not collected, or there were significant findings, specify"
        '
        'txtingnnspeci
        '
        Me.txtingnnspeci.Location = New System.Drawing.Point(6, 19)
        Me.txtingnnspeci.Name = "txtingnnspeci"
        Me.txtingnnspeci.Size = New System.Drawing.Size(610, 33)
        Me.txtingnnspeci.TabIndex = 53
        Me.txtingnnspeci.Text = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbdarenrmlna)
        Me.GroupBox5.Controls.Add(Me.rbdarenrmlno)
        Me.GroupBox5.Controls.Add(Me.rbdarenrmlye)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Controls.Add(Me.cbdaresuspca)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.cbdarehardma)
        Me.GroupBox5.Controls.Add(Me.cbdareulcer)
        Me.GroupBox5.Controls.Add(Me.cbdareindura)
        Me.GroupBox5.Controls.Add(Me.cbdarethicke)
        Me.GroupBox5.Controls.Add(Me.cbdaregranul)
        Me.GroupBox5.Controls.Add(Me.cbdarewarty)
        Me.GroupBox5.Controls.Add(Me.cbdareanalpa)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 554)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(641, 232)
        Me.GroupBox5.TabIndex = 127
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "4. DARE normal"
        '
        'rbdarenrmlna
        '
        Me.rbdarenrmlna.AutoSize = True
        Me.rbdarenrmlna.Location = New System.Drawing.Point(351, 19)
        Me.rbdarenrmlna.Name = "rbdarenrmlna"
        Me.rbdarenrmlna.Size = New System.Drawing.Size(45, 17)
        Me.rbdarenrmlna.TabIndex = 35
        Me.rbdarenrmlna.TabStop = True
        Me.rbdarenrmlna.Text = "N/A"
        Me.rbdarenrmlna.UseVisualStyleBackColor = True
        '
        'rbdarenrmlno
        '
        Me.rbdarenrmlno.AutoSize = True
        Me.rbdarenrmlno.Location = New System.Drawing.Point(88, 19)
        Me.rbdarenrmlno.Name = "rbdarenrmlno"
        Me.rbdarenrmlno.Size = New System.Drawing.Size(232, 17)
        Me.rbdarenrmlno.TabIndex = 34
        Me.rbdarenrmlno.TabStop = True
        Me.rbdarenrmlno.Text = "No   (If No, select applicable findings below)"
        Me.rbdarenrmlno.UseVisualStyleBackColor = True
        '
        'rbdarenrmlye
        '
        Me.rbdarenrmlye.AutoSize = True
        Me.rbdarenrmlye.Location = New System.Drawing.Point(13, 19)
        Me.rbdarenrmlye.Name = "rbdarenrmlye"
        Me.rbdarenrmlye.Size = New System.Drawing.Size(43, 17)
        Me.rbdarenrmlye.TabIndex = 33
        Me.rbdarenrmlye.TabStop = True
        Me.rbdarenrmlye.Text = "Yes"
        Me.rbdarenrmlye.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtdaredescri)
        Me.GroupBox7.Location = New System.Drawing.Point(13, 94)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(622, 63)
        Me.GroupBox7.TabIndex = 44
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Focal pain on DARE. If present, indicate location and describe abnormality"
        '
        'txtdaredescri
        '
        Me.txtdaredescri.Location = New System.Drawing.Point(6, 19)
        Me.txtdaredescri.Name = "txtdaredescri"
        Me.txtdaredescri.Size = New System.Drawing.Size(610, 33)
        Me.txtdaredescri.TabIndex = 45
        Me.txtdaredescri.Text = ""
        '
        'cbdaresuspca
        '
        Me.cbdaresuspca.AutoSize = True
        Me.cbdaresuspca.Location = New System.Drawing.Point(439, 71)
        Me.cbdaresuspca.Name = "cbdaresuspca"
        Me.cbdaresuspca.Size = New System.Drawing.Size(128, 17)
        Me.cbdaresuspca.TabIndex = 43
        Me.cbdaresuspca.Text = "Suspicious for cancer"
        Me.cbdaresuspca.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtdareother)
        Me.GroupBox6.Location = New System.Drawing.Point(13, 163)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox6.TabIndex = 46
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Other"
        '
        'txtdareother
        '
        Me.txtdareother.Location = New System.Drawing.Point(6, 19)
        Me.txtdareother.Name = "txtdareother"
        Me.txtdareother.Size = New System.Drawing.Size(610, 33)
        Me.txtdareother.TabIndex = 47
        Me.txtdareother.Text = ""
        '
        'cbdarehardma
        '
        Me.cbdarehardma.AutoSize = True
        Me.cbdarehardma.Location = New System.Drawing.Point(155, 71)
        Me.cbdarehardma.Name = "cbdarehardma"
        Me.cbdarehardma.Size = New System.Drawing.Size(76, 17)
        Me.cbdarehardma.TabIndex = 41
        Me.cbdarehardma.Text = "Hard mass"
        Me.cbdarehardma.UseVisualStyleBackColor = True
        '
        'cbdareulcer
        '
        Me.cbdareulcer.AutoSize = True
        Me.cbdareulcer.Location = New System.Drawing.Point(439, 48)
        Me.cbdareulcer.Name = "cbdareulcer"
        Me.cbdareulcer.Size = New System.Drawing.Size(86, 17)
        Me.cbdareulcer.TabIndex = 39
        Me.cbdareulcer.Text = "Ulcer/fissure"
        Me.cbdareulcer.UseVisualStyleBackColor = True
        '
        'cbdareindura
        '
        Me.cbdareindura.AutoSize = True
        Me.cbdareindura.Location = New System.Drawing.Point(155, 48)
        Me.cbdareindura.Name = "cbdareindura"
        Me.cbdareindura.Size = New System.Drawing.Size(73, 17)
        Me.cbdareindura.TabIndex = 37
        Me.cbdareindura.Text = "Induration"
        Me.cbdareindura.UseVisualStyleBackColor = True
        '
        'cbdarethicke
        '
        Me.cbdarethicke.AutoSize = True
        Me.cbdarethicke.Location = New System.Drawing.Point(302, 71)
        Me.cbdarethicke.Name = "cbdarethicke"
        Me.cbdarethicke.Size = New System.Drawing.Size(79, 17)
        Me.cbdarethicke.TabIndex = 42
        Me.cbdarethicke.Text = "Thickening"
        Me.cbdarethicke.UseVisualStyleBackColor = True
        '
        'cbdaregranul
        '
        Me.cbdaregranul.AutoSize = True
        Me.cbdaregranul.Location = New System.Drawing.Point(13, 71)
        Me.cbdaregranul.Name = "cbdaregranul"
        Me.cbdaregranul.Size = New System.Drawing.Size(76, 17)
        Me.cbdaregranul.TabIndex = 40
        Me.cbdaregranul.Text = "Granularity"
        Me.cbdaregranul.UseVisualStyleBackColor = True
        '
        'cbdarewarty
        '
        Me.cbdarewarty.AutoSize = True
        Me.cbdarewarty.Location = New System.Drawing.Point(302, 48)
        Me.cbdarewarty.Name = "cbdarewarty"
        Me.cbdarewarty.Size = New System.Drawing.Size(102, 17)
        Me.cbdarewarty.TabIndex = 38
        Me.cbdarewarty.Text = "Warty nodularity"
        Me.cbdarewarty.UseVisualStyleBackColor = True
        '
        'cbdareanalpa
        '
        Me.cbdareanalpa.AutoSize = True
        Me.cbdareanalpa.Location = New System.Drawing.Point(13, 48)
        Me.cbdareanalpa.Name = "cbdareanalpa"
        Me.cbdareanalpa.Size = New System.Drawing.Size(80, 17)
        Me.cbdareanalpa.TabIndex = 36
        Me.cbdareanalpa.Text = "Anal papilla"
        Me.cbdareanalpa.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.rbresprosabs)
        Me.GroupBox2.Controls.Add(Me.rbresprosina)
        Me.GroupBox2.Controls.Add(Me.rbresprosabn)
        Me.GroupBox2.Controls.Add(Me.rbresprosnor)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 411)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(641, 137)
        Me.GroupBox2.TabIndex = 126
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "3. In men, indicate results of prostate exam"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtresprosspe)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 65)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(622, 62)
        Me.GroupBox4.TabIndex = 30
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "If abnormal, not done, or inadequate/incomplete exam, specify:"
        '
        'txtresprosspe
        '
        Me.txtresprosspe.Location = New System.Drawing.Point(6, 19)
        Me.txtresprosspe.Name = "txtresprosspe"
        Me.txtresprosspe.Size = New System.Drawing.Size(610, 33)
        Me.txtresprosspe.TabIndex = 31
        Me.txtresprosspe.Text = ""
        '
        'rbresprosabs
        '
        Me.rbresprosabs.AutoSize = True
        Me.rbresprosabs.Location = New System.Drawing.Point(185, 42)
        Me.rbresprosabs.Name = "rbresprosabs"
        Me.rbresprosabs.Size = New System.Drawing.Size(183, 17)
        Me.rbresprosabs.TabIndex = 29
        Me.rbresprosabs.TabStop = True
        Me.rbresprosabs.Text = "Absent due to prior prostatectomy"
        Me.rbresprosabs.UseVisualStyleBackColor = True
        '
        'rbresprosina
        '
        Me.rbresprosina.AutoSize = True
        Me.rbresprosina.Location = New System.Drawing.Point(185, 19)
        Me.rbresprosina.Name = "rbresprosina"
        Me.rbresprosina.Size = New System.Drawing.Size(173, 17)
        Me.rbresprosina.TabIndex = 27
        Me.rbresprosina.TabStop = True
        Me.rbresprosina.Text = "Inadequate or incomplete exam"
        Me.rbresprosina.UseVisualStyleBackColor = True
        '
        'rbresprosabn
        '
        Me.rbresprosabn.AutoSize = True
        Me.rbresprosabn.Location = New System.Drawing.Point(13, 42)
        Me.rbresprosabn.Name = "rbresprosabn"
        Me.rbresprosabn.Size = New System.Drawing.Size(126, 17)
        Me.rbresprosabn.TabIndex = 28
        Me.rbresprosabn.TabStop = True
        Me.rbresprosabn.Text = "Abnormal (mass, etc.)"
        Me.rbresprosabn.UseVisualStyleBackColor = True
        '
        'rbresprosnor
        '
        Me.rbresprosnor.AutoSize = True
        Me.rbresprosnor.Location = New System.Drawing.Point(13, 19)
        Me.rbresprosnor.Name = "rbresprosnor"
        Me.rbresprosnor.Size = New System.Drawing.Size(58, 17)
        Me.rbresprosnor.TabIndex = 26
        Me.rbresprosnor.TabStop = True
        Me.rbresprosnor.Text = "Normal"
        Me.rbresprosnor.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox10)
        Me.GroupBox1.Controls.Add(Me.cbasppainras)
        Me.GroupBox1.Controls.Add(Me.cbasppainbow)
        Me.GroupBox1.Controls.Add(Me.cbasplumprep)
        Me.GroupBox1.Controls.Add(Me.cbaspbleedin)
        Me.GroupBox1.Controls.Add(Me.cbaspitching)
        Me.GroupBox1.Controls.Add(Me.cbaspirritat)
        Me.GroupBox1.Controls.Add(Me.cbasppainord)
        Me.GroupBox1.Controls.Add(Me.rbaspna)
        Me.GroupBox1.Controls.Add(Me.rbaspno)
        Me.GroupBox1.Controls.Add(Me.rbaspyes)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 238)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(641, 167)
        Me.GroupBox1.TabIndex = 125
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "2. Anal symptoms present"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.txtaspother)
        Me.GroupBox10.Location = New System.Drawing.Point(13, 94)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(622, 63)
        Me.GroupBox10.TabIndex = 23
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Other"
        '
        'txtaspother
        '
        Me.txtaspother.Enabled = False
        Me.txtaspother.Location = New System.Drawing.Point(6, 19)
        Me.txtaspother.Name = "txtaspother"
        Me.txtaspother.Size = New System.Drawing.Size(610, 33)
        Me.txtaspother.TabIndex = 24
        Me.txtaspother.Text = ""
        '
        'cbasppainras
        '
        Me.cbasppainras.AutoSize = True
        Me.cbasppainras.Location = New System.Drawing.Point(295, 71)
        Me.cbasppainras.Name = "cbasppainras"
        Me.cbasppainras.Size = New System.Drawing.Size(168, 17)
        Me.cbasppainras.TabIndex = 22
        Me.cbasppainras.Text = "Pain during receptive anal sex"
        Me.cbasppainras.UseVisualStyleBackColor = True
        '
        'cbasppainbow
        '
        Me.cbasppainbow.AutoSize = True
        Me.cbasppainbow.Location = New System.Drawing.Point(405, 48)
        Me.cbasppainbow.Name = "cbasppainbow"
        Me.cbasppainbow.Size = New System.Drawing.Size(162, 17)
        Me.cbasppainbow.TabIndex = 19
        Me.cbasppainbow.Text = "Pain during bowel movement"
        Me.cbasppainbow.UseVisualStyleBackColor = True
        '
        'cbasplumprep
        '
        Me.cbasplumprep.AutoSize = True
        Me.cbasplumprep.Location = New System.Drawing.Point(152, 48)
        Me.cbasplumprep.Name = "cbasplumprep"
        Me.cbasplumprep.Size = New System.Drawing.Size(94, 17)
        Me.cbasplumprep.TabIndex = 17
        Me.cbasplumprep.Text = "Lump reported"
        Me.cbasplumprep.UseVisualStyleBackColor = True
        '
        'cbaspbleedin
        '
        Me.cbaspbleedin.AutoSize = True
        Me.cbaspbleedin.Location = New System.Drawing.Point(152, 71)
        Me.cbaspbleedin.Name = "cbaspbleedin"
        Me.cbaspbleedin.Size = New System.Drawing.Size(67, 17)
        Me.cbaspbleedin.TabIndex = 21
        Me.cbaspbleedin.Text = "Bleeding"
        Me.cbaspbleedin.UseVisualStyleBackColor = True
        '
        'cbaspitching
        '
        Me.cbaspitching.AutoSize = True
        Me.cbaspitching.Location = New System.Drawing.Point(13, 71)
        Me.cbaspitching.Name = "cbaspitching"
        Me.cbaspitching.Size = New System.Drawing.Size(58, 17)
        Me.cbaspitching.TabIndex = 20
        Me.cbaspitching.Text = "Itching"
        Me.cbaspitching.UseVisualStyleBackColor = True
        '
        'cbaspirritat
        '
        Me.cbaspirritat.AutoSize = True
        Me.cbaspirritat.Location = New System.Drawing.Point(295, 48)
        Me.cbaspirritat.Name = "cbaspirritat"
        Me.cbaspirritat.Size = New System.Drawing.Size(63, 17)
        Me.cbaspirritat.TabIndex = 18
        Me.cbaspirritat.Text = "Irritation"
        Me.cbaspirritat.UseVisualStyleBackColor = True
        '
        'cbasppainord
        '
        Me.cbasppainord.AutoSize = True
        Me.cbasppainord.Location = New System.Drawing.Point(13, 48)
        Me.cbasppainord.Name = "cbasppainord"
        Me.cbasppainord.Size = New System.Drawing.Size(110, 17)
        Me.cbasppainord.TabIndex = 16
        Me.cbasppainord.Text = "Pain or discomfort"
        Me.cbasppainord.UseVisualStyleBackColor = True
        '
        'rbaspna
        '
        Me.rbaspna.AutoSize = True
        Me.rbaspna.Location = New System.Drawing.Point(351, 19)
        Me.rbaspna.Name = "rbaspna"
        Me.rbaspna.Size = New System.Drawing.Size(45, 17)
        Me.rbaspna.TabIndex = 15
        Me.rbaspna.TabStop = True
        Me.rbaspna.Text = "N/A"
        Me.rbaspna.UseVisualStyleBackColor = True
        '
        'rbaspno
        '
        Me.rbaspno.AutoSize = True
        Me.rbaspno.Location = New System.Drawing.Point(253, 19)
        Me.rbaspno.Name = "rbaspno"
        Me.rbaspno.Size = New System.Drawing.Size(39, 17)
        Me.rbaspno.TabIndex = 14
        Me.rbaspno.TabStop = True
        Me.rbaspno.Text = "No"
        Me.rbaspno.UseVisualStyleBackColor = True
        '
        'rbaspyes
        '
        Me.rbaspyes.AutoSize = True
        Me.rbaspyes.Location = New System.Drawing.Point(13, 19)
        Me.rbaspyes.Name = "rbaspyes"
        Me.rbaspyes.Size = New System.Drawing.Size(199, 17)
        Me.rbaspyes.TabIndex = 13
        Me.rbaspyes.TabStop = True
        Me.rbaspyes.Text = "Yes   (If Yes, select symptoms below)"
        Me.rbaspyes.UseVisualStyleBackColor = True
        '
        'lblansw
        '
        Me.lblansw.AutoSize = True
        Me.lblansw.Location = New System.Drawing.Point(10, 34)
        Me.lblansw.Name = "lblansw"
        Me.lblansw.Size = New System.Drawing.Size(128, 13)
        Me.lblansw.TabIndex = 11
        Me.lblansw.Text = "Describe exam procedure"
        Me.lblansw.Visible = False
        '
        'frmASFORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 691)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancelTop)
        Me.Controls.Add(Me.btnOKTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmASFORM"
        Me.Text = "The ANCHOR Study Form - Screening Visit"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
