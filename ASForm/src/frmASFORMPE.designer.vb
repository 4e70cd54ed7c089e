Partial Class frmASFORMPE
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmASFORMPE))
        Me.btnCancelTop = New System.Windows.Forms.Button
        Me.btnOKTop = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox32 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ddlExaminer1 = New System.Windows.Forms.ComboBox
        Me.lblVisitNumber = New System.Windows.Forms.Label
        Me.txtVisitNumber = New System.Windows.Forms.TextBox
        Me.mtxtdate = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtstudyid = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.ddlPregTestType = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ddlPregPerfBy = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.pregtmperf = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.rbpregri = New System.Windows.Forms.RadioButton
        Me.rbpregrp = New System.Windows.Forms.RadioButton
        Me.rbpregrn = New System.Windows.Forms.RadioButton
        Me.rbpregna = New System.Windows.Forms.RadioButton
        Me.rbpregy = New System.Windows.Forms.RadioButton
        Me.rbpregn = New System.Windows.Forms.RadioButton
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtBldPdia = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBldPsys = New System.Windows.Forms.TextBox
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPuls = New System.Windows.Forms.TextBox
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.rbtempC = New System.Windows.Forms.RadioButton
        Me.rbtempF = New System.Windows.Forms.RadioButton
        Me.txtTemp = New System.Windows.Forms.TextBox
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtRespR = New System.Windows.Forms.TextBox
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.rbwlb = New System.Windows.Forms.RadioButton
        Me.rbwkg = New System.Windows.Forms.RadioButton
        Me.txtWeight = New System.Windows.Forms.TextBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.rbadvyes = New System.Windows.Forms.RadioButton
        Me.rbadvno = New System.Windows.Forms.RadioButton
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.txtadvrep = New System.Windows.Forms.RichTextBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.txtcom = New System.Windows.Forms.RichTextBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.txtdisad = New System.Windows.Forms.RichTextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.txtlymcom = New System.Windows.Forms.RichTextBox
        Me.rblymna = New System.Windows.Forms.RadioButton
        Me.rblymnor = New System.Windows.Forms.RadioButton
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.txtanocom = New System.Windows.Forms.RichTextBox
        Me.rbanona = New System.Windows.Forms.RadioButton
        Me.rbanonor = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtextcom = New System.Windows.Forms.RichTextBox
        Me.rbextna = New System.Windows.Forms.RadioButton
        Me.rbextnor = New System.Windows.Forms.RadioButton
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtabncom = New System.Windows.Forms.RichTextBox
        Me.rbabnna = New System.Windows.Forms.RadioButton
        Me.rbabnnor = New System.Windows.Forms.RadioButton
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtcarcom = New System.Windows.Forms.RichTextBox
        Me.rbcarna = New System.Windows.Forms.RadioButton
        Me.rbcarnor = New System.Windows.Forms.RadioButton
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtauscom = New System.Windows.Forms.RichTextBox
        Me.rbausna = New System.Windows.Forms.RadioButton
        Me.rbausnor = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtneccom = New System.Windows.Forms.RichTextBox
        Me.rbnecna = New System.Windows.Forms.RadioButton
        Me.rbnecnor = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtmoucom = New System.Windows.Forms.RichTextBox
        Me.rbmouna = New System.Windows.Forms.RadioButton
        Me.rbmounor = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtheadcom = New System.Windows.Forms.RichTextBox
        Me.rbheadna = New System.Windows.Forms.RadioButton
        Me.rbheadnor = New System.Windows.Forms.RadioButton
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.txtskcom = New System.Windows.Forms.RichTextBox
        Me.rbskna = New System.Windows.Forms.RadioButton
        Me.rbsknor = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.rbpepno = New System.Windows.Forms.RadioButton
        Me.rbpeptarg = New System.Windows.Forms.RadioButton
        Me.rbpepcom = New System.Windows.Forms.RadioButton
        Me.Panel1.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelTop
        '
        Me.btnCancelTop.Location = New System.Drawing.Point(15, 12)
        Me.btnCancelTop.Name = "btnCancelTop"
        Me.btnCancelTop.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelTop.TabIndex = 103
        Me.btnCancelTop.Text = "Cancel"
        Me.btnCancelTop.UseVisualStyleBackColor = True
        '
        'btnOKTop
        '
        Me.btnOKTop.Location = New System.Drawing.Point(581, 12)
        Me.btnOKTop.Name = "btnOKTop"
        Me.btnOKTop.Size = New System.Drawing.Size(75, 23)
        Me.btnOKTop.TabIndex = 102
        Me.btnOKTop.Text = "OK"
        Me.btnOKTop.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.GroupBox32)
        Me.Panel1.Controls.Add(Me.GroupBox24)
        Me.Panel1.Controls.Add(Me.GroupBox23)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Location = New System.Drawing.Point(12, 41)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(674, 638)
        Me.Panel1.TabIndex = 104
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.Label10)
        Me.GroupBox32.Controls.Add(Me.ddlExaminer1)
        Me.GroupBox32.Controls.Add(Me.lblVisitNumber)
        Me.GroupBox32.Controls.Add(Me.txtVisitNumber)
        Me.GroupBox32.Controls.Add(Me.mtxtdate)
        Me.GroupBox32.Controls.Add(Me.Label8)
        Me.GroupBox32.Controls.Add(Me.txtstudyid)
        Me.GroupBox32.Controls.Add(Me.Label9)
        Me.GroupBox32.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(643, 78)
        Me.GroupBox32.TabIndex = 78
        Me.GroupBox32.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "Examiner:"
        '
        'ddlExaminer1
        '
        Me.ddlExaminer1.FormattingEnabled = True
        Me.ddlExaminer1.Location = New System.Drawing.Point(65, 49)
        Me.ddlExaminer1.Name = "ddlExaminer1"
        Me.ddlExaminer1.Size = New System.Drawing.Size(150, 21)
        Me.ddlExaminer1.TabIndex = 69
        '
        'lblVisitNumber
        '
        Me.lblVisitNumber.AutoSize = True
        Me.lblVisitNumber.Location = New System.Drawing.Point(500, 26)
        Me.lblVisitNumber.Name = "lblVisitNumber"
        Me.lblVisitNumber.Size = New System.Drawing.Size(39, 13)
        Me.lblVisitNumber.TabIndex = 57
        Me.lblVisitNumber.Text = "Visit #:"
        '
        'txtVisitNumber
        '
        Me.txtVisitNumber.Location = New System.Drawing.Point(545, 23)
        Me.txtVisitNumber.Name = "txtVisitNumber"
        Me.txtVisitNumber.Size = New System.Drawing.Size(92, 20)
        Me.txtVisitNumber.TabIndex = 4
        '
        'mtxtdate
        '
        Me.mtxtdate.Checked = False
        Me.mtxtdate.CustomFormat = "M/d/yyyy"
        Me.mtxtdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mtxtdate.Location = New System.Drawing.Point(264, 23)
        Me.mtxtdate.Name = "mtxtdate"
        Me.mtxtdate.Size = New System.Drawing.Size(110, 20)
        Me.mtxtdate.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(51, 13)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "Study ID:"
        '
        'txtstudyid
        '
        Me.txtstudyid.Location = New System.Drawing.Point(65, 23)
        Me.txtstudyid.Name = "txtstudyid"
        Me.txtstudyid.Size = New System.Drawing.Size(150, 20)
        Me.txtstudyid.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(223, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Date:"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.GroupBox26)
        Me.GroupBox24.Controls.Add(Me.GroupBox25)
        Me.GroupBox24.Controls.Add(Me.rbpregna)
        Me.GroupBox24.Controls.Add(Me.rbpregy)
        Me.GroupBox24.Controls.Add(Me.rbpregn)
        Me.GroupBox24.Location = New System.Drawing.Point(3, 1368)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(641, 183)
        Me.GroupBox24.TabIndex = 82
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "8. Pregnancy Test Performed"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.ddlPregTestType)
        Me.GroupBox26.Controls.Add(Me.Label19)
        Me.GroupBox26.Controls.Add(Me.ddlPregPerfBy)
        Me.GroupBox26.Controls.Add(Me.Label6)
        Me.GroupBox26.Controls.Add(Me.pregtmperf)
        Me.GroupBox26.Controls.Add(Me.Label7)
        Me.GroupBox26.Location = New System.Drawing.Point(6, 99)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(629, 76)
        Me.GroupBox26.TabIndex = 85
        Me.GroupBox26.TabStop = False
        '
        'ddlPregTestType
        '
        Me.ddlPregTestType.FormattingEnabled = True
        Me.ddlPregTestType.Location = New System.Drawing.Point(430, 18)
        Me.ddlPregTestType.Name = "ddlPregTestType"
        Me.ddlPregTestType.Size = New System.Drawing.Size(187, 21)
        Me.ddlPregTestType.TabIndex = 104
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(348, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 13)
        Me.Label19.TabIndex = 89
        Me.Label19.Text = "Performed By:"
        '
        'ddlPregPerfBy
        '
        Me.ddlPregPerfBy.FormattingEnabled = True
        Me.ddlPregPerfBy.Location = New System.Drawing.Point(430, 45)
        Me.ddlPregPerfBy.Name = "ddlPregPerfBy"
        Me.ddlPregPerfBy.Size = New System.Drawing.Size(187, 21)
        Me.ddlPregPerfBy.TabIndex = 88
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(363, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Test Type: "
        '
        'pregtmperf
        '
        Me.pregtmperf.Checked = False
        Me.pregtmperf.CustomFormat = "M/d/yyyy hh:mm tt"
        Me.pregtmperf.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.pregtmperf.Location = New System.Drawing.Point(124, 18)
        Me.pregtmperf.Name = "pregtmperf"
        Me.pregtmperf.Size = New System.Drawing.Size(153, 20)
        Me.pregtmperf.TabIndex = 86
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 13)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "Date/Time Performed:"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.rbpregri)
        Me.GroupBox25.Controls.Add(Me.rbpregrp)
        Me.GroupBox25.Controls.Add(Me.rbpregrn)
        Me.GroupBox25.Location = New System.Drawing.Point(6, 42)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(629, 51)
        Me.GroupBox25.TabIndex = 81
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Results"
        '
        'rbpregri
        '
        Me.rbpregri.AutoSize = True
        Me.rbpregri.Location = New System.Drawing.Point(454, 19)
        Me.rbpregri.Name = "rbpregri"
        Me.rbpregri.Size = New System.Drawing.Size(124, 17)
        Me.rbpregri.TabIndex = 84
        Me.rbpregri.TabStop = True
        Me.rbpregri.Text = "Inconclusive (repeat)"
        Me.rbpregri.UseVisualStyleBackColor = True
        '
        'rbpregrp
        '
        Me.rbpregrp.AutoSize = True
        Me.rbpregrp.Location = New System.Drawing.Point(9, 19)
        Me.rbpregrp.Name = "rbpregrp"
        Me.rbpregrp.Size = New System.Drawing.Size(62, 17)
        Me.rbpregrp.TabIndex = 82
        Me.rbpregrp.TabStop = True
        Me.rbpregrp.Text = "Positive"
        Me.rbpregrp.UseVisualStyleBackColor = True
        '
        'rbpregrn
        '
        Me.rbpregrn.AutoSize = True
        Me.rbpregrn.Location = New System.Drawing.Point(246, 19)
        Me.rbpregrn.Name = "rbpregrn"
        Me.rbpregrn.Size = New System.Drawing.Size(68, 17)
        Me.rbpregrn.TabIndex = 83
        Me.rbpregrn.TabStop = True
        Me.rbpregrn.Text = "Negative"
        Me.rbpregrn.UseVisualStyleBackColor = True
        '
        'rbpregna
        '
        Me.rbpregna.AutoSize = True
        Me.rbpregna.Location = New System.Drawing.Point(460, 19)
        Me.rbpregna.Name = "rbpregna"
        Me.rbpregna.Size = New System.Drawing.Size(45, 17)
        Me.rbpregna.TabIndex = 80
        Me.rbpregna.TabStop = True
        Me.rbpregna.Text = "N/A"
        Me.rbpregna.UseVisualStyleBackColor = True
        '
        'rbpregy
        '
        Me.rbpregy.AutoSize = True
        Me.rbpregy.Location = New System.Drawing.Point(15, 19)
        Me.rbpregy.Name = "rbpregy"
        Me.rbpregy.Size = New System.Drawing.Size(43, 17)
        Me.rbpregy.TabIndex = 78
        Me.rbpregy.TabStop = True
        Me.rbpregy.Text = "Yes"
        Me.rbpregy.UseVisualStyleBackColor = True
        '
        'rbpregn
        '
        Me.rbpregn.AutoSize = True
        Me.rbpregn.Location = New System.Drawing.Point(252, 19)
        Me.rbpregn.Name = "rbpregn"
        Me.rbpregn.Size = New System.Drawing.Size(39, 17)
        Me.rbpregn.TabIndex = 79
        Me.rbpregn.TabStop = True
        Me.rbpregn.Text = "No"
        Me.rbpregn.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.GroupBox22)
        Me.GroupBox23.Controls.Add(Me.GroupBox21)
        Me.GroupBox23.Controls.Add(Me.GroupBox20)
        Me.GroupBox23.Controls.Add(Me.GroupBox19)
        Me.GroupBox23.Controls.Add(Me.GroupBox18)
        Me.GroupBox23.Controls.Add(Me.GroupBox17)
        Me.GroupBox23.Location = New System.Drawing.Point(3, 1166)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(641, 196)
        Me.GroupBox23.TabIndex = 81
        Me.GroupBox23.TabStop = False
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Label5)
        Me.GroupBox22.Controls.Add(Me.txtBldPdia)
        Me.GroupBox22.Controls.Add(Me.Label4)
        Me.GroupBox22.Controls.Add(Me.txtBldPsys)
        Me.GroupBox22.Location = New System.Drawing.Point(249, 135)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(239, 52)
        Me.GroupBox22.TabIndex = 74
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "7. Blood Pressure"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(184, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "mmHg"
        '
        'txtBldPdia
        '
        Me.txtBldPdia.Location = New System.Drawing.Point(106, 20)
        Me.txtBldPdia.Name = "txtBldPdia"
        Me.txtBldPdia.Size = New System.Drawing.Size(72, 20)
        Me.txtBldPdia.TabIndex = 76
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(90, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "/"
        '
        'txtBldPsys
        '
        Me.txtBldPsys.Location = New System.Drawing.Point(12, 20)
        Me.txtBldPsys.Name = "txtBldPsys"
        Me.txtBldPsys.Size = New System.Drawing.Size(72, 20)
        Me.txtBldPsys.TabIndex = 75
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label3)
        Me.GroupBox21.Controls.Add(Me.txtPuls)
        Me.GroupBox21.Location = New System.Drawing.Point(249, 77)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(239, 52)
        Me.GroupBox21.TabIndex = 70
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "6. Pulse"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(90, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "/minute"
        '
        'txtPuls
        '
        Me.txtPuls.Location = New System.Drawing.Point(12, 20)
        Me.txtPuls.Name = "txtPuls"
        Me.txtPuls.Size = New System.Drawing.Size(72, 20)
        Me.txtPuls.TabIndex = 71
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.rbtempC)
        Me.GroupBox20.Controls.Add(Me.rbtempF)
        Me.GroupBox20.Controls.Add(Me.txtTemp)
        Me.GroupBox20.Location = New System.Drawing.Point(249, 19)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(239, 52)
        Me.GroupBox20.TabIndex = 62
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "5. Temperature"
        '
        'rbtempC
        '
        Me.rbtempC.AutoSize = True
        Me.rbtempC.Location = New System.Drawing.Point(136, 21)
        Me.rbtempC.Name = "rbtempC"
        Me.rbtempC.Size = New System.Drawing.Size(36, 17)
        Me.rbtempC.TabIndex = 65
        Me.rbtempC.TabStop = True
        Me.rbtempC.Text = "°C"
        Me.rbtempC.UseVisualStyleBackColor = True
        '
        'rbtempF
        '
        Me.rbtempF.AutoSize = True
        Me.rbtempF.Location = New System.Drawing.Point(93, 21)
        Me.rbtempF.Name = "rbtempF"
        Me.rbtempF.Size = New System.Drawing.Size(35, 17)
        Me.rbtempF.TabIndex = 64
        Me.rbtempF.TabStop = True
        Me.rbtempF.Text = "°F"
        Me.rbtempF.UseVisualStyleBackColor = True
        '
        'txtTemp
        '
        Me.txtTemp.Location = New System.Drawing.Point(12, 20)
        Me.txtTemp.Name = "txtTemp"
        Me.txtTemp.Size = New System.Drawing.Size(72, 20)
        Me.txtTemp.TabIndex = 63
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label2)
        Me.GroupBox19.Controls.Add(Me.txtRespR)
        Me.GroupBox19.Location = New System.Drawing.Point(6, 135)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(178, 52)
        Me.GroupBox19.TabIndex = 72
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "4. Respiration Rate"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(90, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "/minute"
        '
        'txtRespR
        '
        Me.txtRespR.Location = New System.Drawing.Point(12, 20)
        Me.txtRespR.Name = "txtRespR"
        Me.txtRespR.Size = New System.Drawing.Size(72, 20)
        Me.txtRespR.TabIndex = 73
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.rbwlb)
        Me.GroupBox18.Controls.Add(Me.rbwkg)
        Me.GroupBox18.Controls.Add(Me.txtWeight)
        Me.GroupBox18.Location = New System.Drawing.Point(6, 77)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(178, 52)
        Me.GroupBox18.TabIndex = 66
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "3. Weight"
        '
        'rbwlb
        '
        Me.rbwlb.AutoSize = True
        Me.rbwlb.Location = New System.Drawing.Point(136, 21)
        Me.rbwlb.Name = "rbwlb"
        Me.rbwlb.Size = New System.Drawing.Size(33, 17)
        Me.rbwlb.TabIndex = 69
        Me.rbwlb.TabStop = True
        Me.rbwlb.Text = "lb"
        Me.rbwlb.UseVisualStyleBackColor = True
        '
        'rbwkg
        '
        Me.rbwkg.AutoSize = True
        Me.rbwkg.Location = New System.Drawing.Point(93, 21)
        Me.rbwkg.Name = "rbwkg"
        Me.rbwkg.Size = New System.Drawing.Size(37, 17)
        Me.rbwkg.TabIndex = 68
        Me.rbwkg.TabStop = True
        Me.rbwkg.Text = "kg"
        Me.rbwkg.UseVisualStyleBackColor = True
        '
        'txtWeight
        '
        Me.txtWeight.Location = New System.Drawing.Point(12, 20)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.Size = New System.Drawing.Size(72, 20)
        Me.txtWeight.TabIndex = 67
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label1)
        Me.GroupBox17.Controls.Add(Me.txtHeight)
        Me.GroupBox17.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(178, 52)
        Me.GroupBox17.TabIndex = 60
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "2. Height"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(90, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "cm"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(12, 20)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(72, 20)
        Me.txtHeight.TabIndex = 61
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox14)
        Me.GroupBox1.Controls.Add(Me.GroupBox15)
        Me.GroupBox1.Controls.Add(Me.GroupBox12)
        Me.GroupBox1.Controls.Add(Me.GroupBox10)
        Me.GroupBox1.Controls.Add(Me.GroupBox11)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.GroupBox9)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox13)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 201)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(641, 959)
        Me.GroupBox1.TabIndex = 80
        Me.GroupBox1.TabStop = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.rbadvyes)
        Me.GroupBox14.Controls.Add(Me.rbadvno)
        Me.GroupBox14.Controls.Add(Me.GroupBox16)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 756)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(629, 120)
        Me.GroupBox14.TabIndex = 52
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Adverse events reported by participant?"
        '
        'rbadvyes
        '
        Me.rbadvyes.AutoSize = True
        Me.rbadvyes.Location = New System.Drawing.Point(12, 20)
        Me.rbadvyes.Name = "rbadvyes"
        Me.rbadvyes.Size = New System.Drawing.Size(183, 17)
        Me.rbadvyes.TabIndex = 53
        Me.rbadvyes.TabStop = True
        Me.rbadvyes.Text = "Yes   (If Yes, document in AE log)"
        Me.rbadvyes.UseVisualStyleBackColor = True
        '
        'rbadvno
        '
        Me.rbadvno.AutoSize = True
        Me.rbadvno.Location = New System.Drawing.Point(243, 20)
        Me.rbadvno.Name = "rbadvno"
        Me.rbadvno.Size = New System.Drawing.Size(39, 17)
        Me.rbadvno.TabIndex = 54
        Me.rbadvno.TabStop = True
        Me.rbadvno.Text = "No"
        Me.rbadvno.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.txtadvrep)
        Me.GroupBox16.Location = New System.Drawing.Point(9, 53)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(614, 59)
        Me.GroupBox16.TabIndex = 55
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Reported"
        '
        'txtadvrep
        '
        Me.txtadvrep.Location = New System.Drawing.Point(6, 19)
        Me.txtadvrep.Name = "txtadvrep"
        Me.txtadvrep.Size = New System.Drawing.Size(602, 33)
        Me.txtadvrep.TabIndex = 56
        Me.txtadvrep.Text = ""
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.txtcom)
        Me.GroupBox15.Location = New System.Drawing.Point(6, 892)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(629, 61)
        Me.GroupBox15.TabIndex = 57
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Comments"
        '
        'txtcom
        '
        Me.txtcom.Location = New System.Drawing.Point(6, 18)
        Me.txtcom.Name = "txtcom"
        Me.txtcom.Size = New System.Drawing.Size(617, 33)
        Me.txtcom.TabIndex = 58
        Me.txtcom.Text = ""
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtdisad)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 689)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(629, 61)
        Me.GroupBox12.TabIndex = 50
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Describe disease involvement identified on physical exam. Note additional diagnos" & _
            "es, if any"
        '
        'txtdisad
        '
        Me.txtdisad.Location = New System.Drawing.Point(6, 18)
        Me.txtdisad.Name = "txtdisad"
        Me.txtdisad.Size = New System.Drawing.Size(617, 33)
        Me.txtdisad.TabIndex = 51
        Me.txtdisad.Text = ""
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.txtlymcom)
        Me.GroupBox10.Controls.Add(Me.rblymna)
        Me.GroupBox10.Controls.Add(Me.rblymnor)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 622)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(629, 61)
        Me.GroupBox10.TabIndex = 46
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "j. Lymph nodes"
        '
        'txtlymcom
        '
        Me.txtlymcom.Location = New System.Drawing.Point(243, 18)
        Me.txtlymcom.Name = "txtlymcom"
        Me.txtlymcom.Size = New System.Drawing.Size(380, 33)
        Me.txtlymcom.TabIndex = 49
        Me.txtlymcom.Text = ""
        '
        'rblymna
        '
        Me.rblymna.AutoSize = True
        Me.rblymna.Location = New System.Drawing.Point(138, 26)
        Me.rblymna.Name = "rblymna"
        Me.rblymna.Size = New System.Drawing.Size(45, 17)
        Me.rblymna.TabIndex = 48
        Me.rblymna.TabStop = True
        Me.rblymna.Text = "N/A"
        Me.rblymna.UseVisualStyleBackColor = True
        '
        'rblymnor
        '
        Me.rblymnor.AutoSize = True
        Me.rblymnor.Location = New System.Drawing.Point(6, 26)
        Me.rblymnor.Name = "rblymnor"
        Me.rblymnor.Size = New System.Drawing.Size(58, 17)
        Me.rblymnor.TabIndex = 47
        Me.rblymnor.TabStop = True
        Me.rblymnor.Text = "Normal"
        Me.rblymnor.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txtanocom)
        Me.GroupBox11.Controls.Add(Me.rbanona)
        Me.GroupBox11.Controls.Add(Me.rbanonor)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 555)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(629, 61)
        Me.GroupBox11.TabIndex = 42
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "i. Anogenital"
        '
        'txtanocom
        '
        Me.txtanocom.Location = New System.Drawing.Point(243, 18)
        Me.txtanocom.Name = "txtanocom"
        Me.txtanocom.Size = New System.Drawing.Size(380, 33)
        Me.txtanocom.TabIndex = 45
        Me.txtanocom.Text = ""
        '
        'rbanona
        '
        Me.rbanona.AutoSize = True
        Me.rbanona.Location = New System.Drawing.Point(138, 26)
        Me.rbanona.Name = "rbanona"
        Me.rbanona.Size = New System.Drawing.Size(45, 17)
        Me.rbanona.TabIndex = 44
        Me.rbanona.TabStop = True
        Me.rbanona.Text = "N/A"
        Me.rbanona.UseVisualStyleBackColor = True
        '
        'rbanonor
        '
        Me.rbanonor.AutoSize = True
        Me.rbanonor.Location = New System.Drawing.Point(6, 26)
        Me.rbanonor.Name = "rbanonor"
        Me.rbanonor.Size = New System.Drawing.Size(58, 17)
        Me.rbanonor.TabIndex = 43
        Me.rbanonor.TabStop = True
        Me.rbanonor.Text = "Normal"
        Me.rbanonor.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtextcom)
        Me.GroupBox6.Controls.Add(Me.rbextna)
        Me.GroupBox6.Controls.Add(Me.rbextnor)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 488)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(629, 61)
        Me.GroupBox6.TabIndex = 38
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "h. Extremities"
        '
        'txtextcom
        '
        Me.txtextcom.Location = New System.Drawing.Point(243, 18)
        Me.txtextcom.Name = "txtextcom"
        Me.txtextcom.Size = New System.Drawing.Size(380, 33)
        Me.txtextcom.TabIndex = 41
        Me.txtextcom.Text = ""
        '
        'rbextna
        '
        Me.rbextna.AutoSize = True
        Me.rbextna.Location = New System.Drawing.Point(138, 26)
        Me.rbextna.Name = "rbextna"
        Me.rbextna.Size = New System.Drawing.Size(45, 17)
        Me.rbextna.TabIndex = 40
        Me.rbextna.TabStop = True
        Me.rbextna.Text = "N/A"
        Me.rbextna.UseVisualStyleBackColor = True
        '
        'rbextnor
        '
        Me.rbextnor.AutoSize = True
        Me.rbextnor.Location = New System.Drawing.Point(6, 26)
        Me.rbextnor.Name = "rbextnor"
        Me.rbextnor.Size = New System.Drawing.Size(58, 17)
        Me.rbextnor.TabIndex = 39
        Me.rbextnor.TabStop = True
        Me.rbextnor.Text = "Normal"
        Me.rbextnor.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtabncom)
        Me.GroupBox7.Controls.Add(Me.rbabnna)
        Me.GroupBox7.Controls.Add(Me.rbabnnor)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 421)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(629, 61)
        Me.GroupBox7.TabIndex = 34
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "g. Abdominal exam"
        '
        'txtabncom
        '
        Me.txtabncom.Location = New System.Drawing.Point(243, 18)
        Me.txtabncom.Name = "txtabncom"
        Me.txtabncom.Size = New System.Drawing.Size(380, 33)
        Me.txtabncom.TabIndex = 37
        Me.txtabncom.Text = ""
        '
        'rbabnna
        '
        Me.rbabnna.AutoSize = True
        Me.rbabnna.Location = New System.Drawing.Point(138, 26)
        Me.rbabnna.Name = "rbabnna"
        Me.rbabnna.Size = New System.Drawing.Size(45, 17)
        Me.rbabnna.TabIndex = 36
        Me.rbabnna.TabStop = True
        Me.rbabnna.Text = "N/A"
        Me.rbabnna.UseVisualStyleBackColor = True
        '
        'rbabnnor
        '
        Me.rbabnnor.AutoSize = True
        Me.rbabnnor.Location = New System.Drawing.Point(6, 26)
        Me.rbabnnor.Name = "rbabnnor"
        Me.rbabnnor.Size = New System.Drawing.Size(58, 17)
        Me.rbabnnor.TabIndex = 35
        Me.rbabnnor.TabStop = True
        Me.rbabnnor.Text = "Normal"
        Me.rbabnnor.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtcarcom)
        Me.GroupBox8.Controls.Add(Me.rbcarna)
        Me.GroupBox8.Controls.Add(Me.rbcarnor)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 354)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(629, 61)
        Me.GroupBox8.TabIndex = 30
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "f. Cardiac exam"
        '
        'txtcarcom
        '
        Me.txtcarcom.Location = New System.Drawing.Point(243, 18)
        Me.txtcarcom.Name = "txtcarcom"
        Me.txtcarcom.Size = New System.Drawing.Size(380, 33)
        Me.txtcarcom.TabIndex = 33
        Me.txtcarcom.Text = ""
        '
        'rbcarna
        '
        Me.rbcarna.AutoSize = True
        Me.rbcarna.Location = New System.Drawing.Point(138, 26)
        Me.rbcarna.Name = "rbcarna"
        Me.rbcarna.Size = New System.Drawing.Size(45, 17)
        Me.rbcarna.TabIndex = 32
        Me.rbcarna.TabStop = True
        Me.rbcarna.Text = "N/A"
        Me.rbcarna.UseVisualStyleBackColor = True
        '
        'rbcarnor
        '
        Me.rbcarnor.AutoSize = True
        Me.rbcarnor.Location = New System.Drawing.Point(6, 26)
        Me.rbcarnor.Name = "rbcarnor"
        Me.rbcarnor.Size = New System.Drawing.Size(58, 17)
        Me.rbcarnor.TabIndex = 31
        Me.rbcarnor.TabStop = True
        Me.rbcarnor.Text = "Normal"
        Me.rbcarnor.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtauscom)
        Me.GroupBox9.Controls.Add(Me.rbausna)
        Me.GroupBox9.Controls.Add(Me.rbausnor)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 287)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(629, 61)
        Me.GroupBox9.TabIndex = 26
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "e. Ausculation of the chest"
        '
        'txtauscom
        '
        Me.txtauscom.Location = New System.Drawing.Point(243, 18)
        Me.txtauscom.Name = "txtauscom"
        Me.txtauscom.Size = New System.Drawing.Size(380, 33)
        Me.txtauscom.TabIndex = 29
        Me.txtauscom.Text = ""
        '
        'rbausna
        '
        Me.rbausna.AutoSize = True
        Me.rbausna.Location = New System.Drawing.Point(138, 26)
        Me.rbausna.Name = "rbausna"
        Me.rbausna.Size = New System.Drawing.Size(45, 17)
        Me.rbausna.TabIndex = 28
        Me.rbausna.TabStop = True
        Me.rbausna.Text = "N/A"
        Me.rbausna.UseVisualStyleBackColor = True
        '
        'rbausnor
        '
        Me.rbausnor.AutoSize = True
        Me.rbausnor.Location = New System.Drawing.Point(6, 26)
        Me.rbausnor.Name = "rbausnor"
        Me.rbausnor.Size = New System.Drawing.Size(58, 17)
        Me.rbausnor.TabIndex = 27
        Me.rbausnor.TabStop = True
        Me.rbausnor.Text = "Normal"
        Me.rbausnor.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtneccom)
        Me.GroupBox5.Controls.Add(Me.rbnecna)
        Me.GroupBox5.Controls.Add(Me.rbnecnor)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 220)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(629, 61)
        Me.GroupBox5.TabIndex = 22
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "d. Neck"
        '
        'txtneccom
        '
        Me.txtneccom.Location = New System.Drawing.Point(243, 18)
        Me.txtneccom.Name = "txtneccom"
        Me.txtneccom.Size = New System.Drawing.Size(380, 33)
        Me.txtneccom.TabIndex = 25
        Me.txtneccom.Text = ""
        '
        'rbnecna
        '
        Me.rbnecna.AutoSize = True
        Me.rbnecna.Location = New System.Drawing.Point(138, 26)
        Me.rbnecna.Name = "rbnecna"
        Me.rbnecna.Size = New System.Drawing.Size(45, 17)
        Me.rbnecna.TabIndex = 24
        Me.rbnecna.TabStop = True
        Me.rbnecna.Text = "N/A"
        Me.rbnecna.UseVisualStyleBackColor = True
        '
        'rbnecnor
        '
        Me.rbnecnor.AutoSize = True
        Me.rbnecnor.Location = New System.Drawing.Point(6, 26)
        Me.rbnecnor.Name = "rbnecnor"
        Me.rbnecnor.Size = New System.Drawing.Size(58, 17)
        Me.rbnecnor.TabIndex = 23
        Me.rbnecnor.TabStop = True
        Me.rbnecnor.Text = "Normal"
        Me.rbnecnor.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtmoucom)
        Me.GroupBox3.Controls.Add(Me.rbmouna)
        Me.GroupBox3.Controls.Add(Me.rbmounor)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 153)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(629, 61)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "c. Mouth"
        '
        'txtmoucom
        '
        Me.txtmoucom.Location = New System.Drawing.Point(243, 18)
        Me.txtmoucom.Name = "txtmoucom"
        Me.txtmoucom.Size = New System.Drawing.Size(380, 33)
        Me.txtmoucom.TabIndex = 21
        Me.txtmoucom.Text = ""
        '
        'rbmouna
        '
        Me.rbmouna.AutoSize = True
        Me.rbmouna.Location = New System.Drawing.Point(138, 26)
        Me.rbmouna.Name = "rbmouna"
        Me.rbmouna.Size = New System.Drawing.Size(45, 17)
        Me.rbmouna.TabIndex = 20
        Me.rbmouna.TabStop = True
        Me.rbmouna.Text = "N/A"
        Me.rbmouna.UseVisualStyleBackColor = True
        '
        'rbmounor
        '
        Me.rbmounor.AutoSize = True
        Me.rbmounor.Location = New System.Drawing.Point(6, 26)
        Me.rbmounor.Name = "rbmounor"
        Me.rbmounor.Size = New System.Drawing.Size(58, 17)
        Me.rbmounor.TabIndex = 19
        Me.rbmounor.TabStop = True
        Me.rbmounor.Text = "Normal"
        Me.rbmounor.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtheadcom)
        Me.GroupBox2.Controls.Add(Me.rbheadna)
        Me.GroupBox2.Controls.Add(Me.rbheadnor)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 86)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(629, 61)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "b. Head"
        '
        'txtheadcom
        '
        Me.txtheadcom.Location = New System.Drawing.Point(243, 18)
        Me.txtheadcom.Name = "txtheadcom"
        Me.txtheadcom.Size = New System.Drawing.Size(380, 33)
        Me.txtheadcom.TabIndex = 17
        Me.txtheadcom.Text = ""
        '
        'rbheadna
        '
        Me.rbheadna.AutoSize = True
        Me.rbheadna.Location = New System.Drawing.Point(138, 26)
        Me.rbheadna.Name = "rbheadna"
        Me.rbheadna.Size = New System.Drawing.Size(45, 17)
        Me.rbheadna.TabIndex = 16
        Me.rbheadna.TabStop = True
        Me.rbheadna.Text = "N/A"
        Me.rbheadna.UseVisualStyleBackColor = True
        '
        'rbheadnor
        '
        Me.rbheadnor.AutoSize = True
        Me.rbheadnor.Location = New System.Drawing.Point(6, 26)
        Me.rbheadnor.Name = "rbheadnor"
        Me.rbheadnor.Size = New System.Drawing.Size(58, 17)
        Me.rbheadnor.TabIndex = 15
        Me.rbheadnor.TabStop = True
        Me.rbheadnor.Text = "Normal"
        Me.rbheadnor.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.txtskcom)
        Me.GroupBox13.Controls.Add(Me.rbskna)
        Me.GroupBox13.Controls.Add(Me.rbsknor)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(629, 61)
        Me.GroupBox13.TabIndex = 10
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "a. Skin"
        '
        'txtskcom
        '
        Me.txtskcom.Location = New System.Drawing.Point(243, 18)
        Me.txtskcom.Name = "txtskcom"
        Me.txtskcom.Size = New System.Drawing.Size(380, 33)
        Me.txtskcom.TabIndex = 13
        Me.txtskcom.Text = ""
        '
        'rbskna
        '
        Me.rbskna.AutoSize = True
        Me.rbskna.Location = New System.Drawing.Point(138, 26)
        Me.rbskna.Name = "rbskna"
        Me.rbskna.Size = New System.Drawing.Size(45, 17)
        Me.rbskna.TabIndex = 12
        Me.rbskna.TabStop = True
        Me.rbskna.Text = "N/A"
        Me.rbskna.UseVisualStyleBackColor = True
        '
        'rbsknor
        '
        Me.rbsknor.AutoSize = True
        Me.rbsknor.Location = New System.Drawing.Point(6, 26)
        Me.rbsknor.Name = "rbsknor"
        Me.rbsknor.Size = New System.Drawing.Size(58, 17)
        Me.rbsknor.TabIndex = 11
        Me.rbsknor.TabStop = True
        Me.rbsknor.Text = "Normal"
        Me.rbsknor.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox27)
        Me.GroupBox4.Controls.Add(Me.rbpepno)
        Me.GroupBox4.Controls.Add(Me.rbpeptarg)
        Me.GroupBox4.Controls.Add(Me.rbpepcom)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 87)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(641, 108)
        Me.GroupBox4.TabIndex = 79
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "1. Was a physical exam performed?"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.RichTextBox1)
        Me.GroupBox27.Location = New System.Drawing.Point(9, 42)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(614, 59)
        Me.GroupBox27.TabIndex = 56
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "If No, specify why"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(6, 19)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(602, 33)
        Me.RichTextBox1.TabIndex = 56
        Me.RichTextBox1.Text = ""
        '
        'rbpepno
        '
        Me.rbpepno.AutoSize = True
        Me.rbpepno.Location = New System.Drawing.Point(402, 19)
        Me.rbpepno.Name = "rbpepno"
        Me.rbpepno.Size = New System.Drawing.Size(100, 17)
        Me.rbpepno.TabIndex = 8
        Me.rbpepno.TabStop = True
        Me.rbpepno.Text = "No, specify why"
        Me.rbpepno.UseVisualStyleBackColor = True
        '
        'rbpeptarg
        '
        Me.rbpeptarg.AutoSize = True
        Me.rbpeptarg.Location = New System.Drawing.Point(209, 19)
        Me.rbpeptarg.Name = "rbpeptarg"
        Me.rbpeptarg.Size = New System.Drawing.Size(68, 17)
        Me.rbpeptarg.TabIndex = 7
        Me.rbpeptarg.TabStop = True
        Me.rbpeptarg.Text = "Targeted"
        Me.rbpeptarg.UseVisualStyleBackColor = True
        '
        'rbpepcom
        '
        Me.rbpepcom.AutoSize = True
        Me.rbpepcom.Location = New System.Drawing.Point(15, 19)
        Me.rbpepcom.Name = "rbpepcom"
        Me.rbpepcom.Size = New System.Drawing.Size(69, 17)
        Me.rbpepcom.TabIndex = 6
        Me.rbpepcom.TabStop = True
        Me.rbpepcom.Text = "Complete"
        Me.rbpepcom.UseVisualStyleBackColor = True
        '
        'frmASFORMPE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(693, 691)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancelTop)
        Me.Controls.Add(Me.btnOKTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmASFORMPE"
        Me.Text = "Physical Exam"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
