Partial Public Class frmASFORM1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmASFORM1))
        Me.btnCancelTop = New System.Windows.Forms.Button()
        Me.btnOKTop = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox63 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.GroupBox48 = New System.Windows.Forms.GroupBox()
        Me.GroupBox61 = New System.Windows.Forms.GroupBox()
        Me.rbcaino = New System.Windows.Forms.RadioButton()
        Me.rbcaiyes = New System.Windows.Forms.RadioButton()
        Me.GroupBox62 = New System.Windows.Forms.GroupBox()
        Me.txtcaispec = New System.Windows.Forms.RichTextBox()
        Me.GroupBox59 = New System.Windows.Forms.GroupBox()
        Me.rbcfdno = New System.Windows.Forms.RadioButton()
        Me.rbcfdyes = New System.Windows.Forms.RadioButton()
        Me.GroupBox60 = New System.Windows.Forms.GroupBox()
        Me.txtcfdspec = New System.Windows.Forms.RichTextBox()
        Me.GroupBox57 = New System.Windows.Forms.GroupBox()
        Me.rbcpiwf = New System.Windows.Forms.RadioButton()
        Me.rbcpiinert = New System.Windows.Forms.RadioButton()
        Me.rbcpino = New System.Windows.Forms.RadioButton()
        Me.GroupBox58 = New System.Windows.Forms.GroupBox()
        Me.txtcpispec = New System.Windows.Forms.RichTextBox()
        Me.GroupBox49 = New System.Windows.Forms.GroupBox()
        Me.rbcadno = New System.Windows.Forms.RadioButton()
        Me.rbcadpres = New System.Windows.Forms.RadioButton()
        Me.rbcaddisp = New System.Windows.Forms.RadioButton()
        Me.GroupBox56 = New System.Windows.Forms.GroupBox()
        Me.txtcadspec = New System.Windows.Forms.RichTextBox()
        Me.GroupBox55 = New System.Windows.Forms.GroupBox()
        Me.GroupBox54 = New System.Windows.Forms.GroupBox()
        Me.txtptcsum = New System.Windows.Forms.RichTextBox()
        Me.GroupBox52 = New System.Windows.Forms.GroupBox()
        Me.rbptcno = New System.Windows.Forms.RadioButton()
        Me.rbptcyes = New System.Windows.Forms.RadioButton()
        Me.GroupBox53 = New System.Windows.Forms.GroupBox()
        Me.txtptcspec = New System.Windows.Forms.RichTextBox()
        Me.GroupBox50 = New System.Windows.Forms.GroupBox()
        Me.rbptteno = New System.Windows.Forms.RadioButton()
        Me.rbptteyes = New System.Windows.Forms.RadioButton()
        Me.GroupBox51 = New System.Windows.Forms.GroupBox()
        Me.txtpttespe = New System.Windows.Forms.RichTextBox()
        Me.GroupBox44 = New System.Windows.Forms.GroupBox()
        Me.rbpthano = New System.Windows.Forms.RadioButton()
        Me.rbpthayes = New System.Windows.Forms.RadioButton()
        Me.GroupBox45 = New System.Windows.Forms.GroupBox()
        Me.txtpthaspe = New System.Windows.Forms.RichTextBox()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.rbptaano = New System.Windows.Forms.RadioButton()
        Me.rbptaayes = New System.Windows.Forms.RadioButton()
        Me.GroupBox43 = New System.Windows.Forms.GroupBox()
        Me.txtptaspec = New System.Windows.Forms.RichTextBox()
        Me.GroupBox46 = New System.Windows.Forms.GroupBox()
        Me.rbptacno = New System.Windows.Forms.RadioButton()
        Me.rbptacyes = New System.Windows.Forms.RadioButton()
        Me.GroupBox47 = New System.Windows.Forms.GroupBox()
        Me.txtptother = New System.Windows.Forms.RichTextBox()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.mtxttglate = New System.Windows.Forms.DateTimePicker()
        Me.mtxttgtrea = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.mtxttuadte = New System.Windows.Forms.DateTimePicker()
        Me.rbtuap = New System.Windows.Forms.RadioButton()
        Me.rbtuai = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox39 = New System.Windows.Forms.GroupBox()
        Me.rbtgl5p = New System.Windows.Forms.RadioButton()
        Me.rbtgl5i = New System.Windows.Forms.RadioButton()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.rbtg5fup = New System.Windows.Forms.RadioButton()
        Me.rbtg5fui = New System.Windows.Forms.RadioButton()
        Me.GroupBox41 = New System.Windows.Forms.GroupBox()
        Me.rbtghep = New System.Windows.Forms.RadioButton()
        Me.rbtghei = New System.Windows.Forms.RadioButton()
        Me.GroupBox42 = New System.Windows.Forms.GroupBox()
        Me.rbtgicp = New System.Windows.Forms.RadioButton()
        Me.rbtgici = New System.Windows.Forms.RadioButton()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.btnManagementPlan = New System.Windows.Forms.Button()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.rtInstructions1 = New System.Windows.Forms.RichTextBox()
        Me.lblInstructions1 = New System.Windows.Forms.Label()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.rbcondytrn = New System.Windows.Forms.RadioButton()
        Me.rbcondytry = New System.Windows.Forms.RadioButton()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.txtcomment = New System.Windows.Forms.RichTextBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.rbrndassam = New System.Windows.Forms.RadioButton()
        Me.rbrndasstr = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rblchngno = New System.Windows.Forms.RadioButton()
        Me.rblchngyes = New System.Windows.Forms.RadioButton()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.txtlchngs = New System.Windows.Forms.RichTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.mtxtfolup = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rbsesfn = New System.Windows.Forms.RadioButton()
        Me.rbsesfy = New System.Windows.Forms.RadioButton()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbsesuscan = New System.Windows.Forms.RadioButton()
        Me.rbsesuscay = New System.Windows.Forms.RadioButton()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbseconhsn = New System.Windows.Forms.RadioButton()
        Me.rbseconhsy = New System.Windows.Forms.RadioButton()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.txtosigcfbl = New System.Windows.Forms.RichTextBox()
        Me.rbosigcfblp = New System.Windows.Forms.RadioButton()
        Me.rbosigcfbli = New System.Windows.Forms.RadioButton()
        Me.cbosigcfbl = New System.Windows.Forms.CheckBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.txtosiothd = New System.Windows.Forms.RichTextBox()
        Me.rbosiothp = New System.Windows.Forms.RadioButton()
        Me.rbosiothi = New System.Windows.Forms.RadioButton()
        Me.cbosioth = New System.Windows.Forms.CheckBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.txtosiexcd = New System.Windows.Forms.RichTextBox()
        Me.rbosiexcp = New System.Windows.Forms.RadioButton()
        Me.rbosiexci = New System.Windows.Forms.RadioButton()
        Me.cbosiexc = New System.Windows.Forms.CheckBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.txtosihsvd = New System.Windows.Forms.RichTextBox()
        Me.rbosihsvp = New System.Windows.Forms.RadioButton()
        Me.rbosihsvi = New System.Windows.Forms.RadioButton()
        Me.cbosihsv = New System.Windows.Forms.CheckBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.txtosiscrd = New System.Windows.Forms.RichTextBox()
        Me.rbosiscrp = New System.Windows.Forms.RadioButton()
        Me.rbosiscri = New System.Windows.Forms.RadioButton()
        Me.cbosiscr = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.txtosifstd = New System.Windows.Forms.RichTextBox()
        Me.rbosifstp = New System.Windows.Forms.RadioButton()
        Me.rbosifsti = New System.Windows.Forms.RadioButton()
        Me.cbosifst = New System.Windows.Forms.CheckBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.txtosifisd = New System.Windows.Forms.RichTextBox()
        Me.rbosifisp = New System.Windows.Forms.RadioButton()
        Me.rbosifisi = New System.Windows.Forms.RadioButton()
        Me.cbosifis = New System.Windows.Forms.CheckBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.txtosihemd = New System.Windows.Forms.RichTextBox()
        Me.rbosihemp = New System.Windows.Forms.RadioButton()
        Me.rbosihemi = New System.Windows.Forms.RadioButton()
        Me.cbosihem = New System.Windows.Forms.CheckBox()
        Me.rbosino = New System.Windows.Forms.RadioButton()
        Me.rbosiyes = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbhrano = New System.Windows.Forms.RadioButton()
        Me.rbhrayes = New System.Windows.Forms.RadioButton()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txthraothe = New System.Windows.Forms.RichTextBox()
        Me.cbhraprola = New System.Windows.Forms.CheckBox()
        Me.cbhrableed = New System.Windows.Forms.CheckBox()
        Me.cbhrastool = New System.Windows.Forms.CheckBox()
        Me.cbhradiffu = New System.Windows.Forms.CheckBox()
        Me.cbhrapaint = New System.Windows.Forms.CheckBox()
        Me.cbhrahemor = New System.Windows.Forms.CheckBox()
        Me.cbhraswell = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.rbindnc = New System.Windows.Forms.RadioButton()
        Me.rbinno = New System.Windows.Forms.RadioButton()
        Me.rbinyes = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.txtinspeci = New System.Windows.Forms.RichTextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cbdrprnor = New System.Windows.Forms.CheckBox()
        Me.rbdrnrmlna = New System.Windows.Forms.RadioButton()
        Me.rbdrnrmlno = New System.Windows.Forms.RadioButton()
        Me.rbdrnrmlye = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtdrdescr = New System.Windows.Forms.RichTextBox()
        Me.cbdrsuspca = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtdrother = New System.Windows.Forms.RichTextBox()
        Me.cbdrhardma = New System.Windows.Forms.CheckBox()
        Me.cbdrulcer = New System.Windows.Forms.CheckBox()
        Me.cbdrindura = New System.Windows.Forms.CheckBox()
        Me.cbdrthicke = New System.Windows.Forms.CheckBox()
        Me.cbdrgranul = New System.Windows.Forms.CheckBox()
        Me.cbdrwarty = New System.Windows.Forms.CheckBox()
        Me.cbdranalpa = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.txtspother = New System.Windows.Forms.RichTextBox()
        Me.cbsppainra = New System.Windows.Forms.CheckBox()
        Me.cbsppainbo = New System.Windows.Forms.CheckBox()
        Me.cbsplprep = New System.Windows.Forms.CheckBox()
        Me.cbspbleedi = New System.Windows.Forms.CheckBox()
        Me.cbspitchin = New System.Windows.Forms.CheckBox()
        Me.cbspirrita = New System.Windows.Forms.CheckBox()
        Me.cbsppaind = New System.Windows.Forms.CheckBox()
        Me.rbspna = New System.Windows.Forms.RadioButton()
        Me.rbspno = New System.Windows.Forms.RadioButton()
        Me.rbspyes = New System.Windows.Forms.RadioButton()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.rbanswna = New System.Windows.Forms.RadioButton()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.txtansspec = New System.Windows.Forms.RichTextBox()
        Me.rbanswn = New System.Windows.Forms.RadioButton()
        Me.rbanswy = New System.Windows.Forms.RadioButton()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ddlExaminer1 = New System.Windows.Forms.ComboBox()
        Me.lblVisitNumber = New System.Windows.Forms.Label()
        Me.txtVisitNumber = New System.Windows.Forms.TextBox()
        Me.mtxtdate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtstudyid = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox63.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox48.SuspendLayout()
        Me.GroupBox61.SuspendLayout()
        Me.GroupBox62.SuspendLayout()
        Me.GroupBox59.SuspendLayout()
        Me.GroupBox60.SuspendLayout()
        Me.GroupBox57.SuspendLayout()
        Me.GroupBox58.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        Me.GroupBox56.SuspendLayout()
        Me.GroupBox55.SuspendLayout()
        Me.GroupBox54.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.GroupBox51.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.GroupBox46.SuspendLayout()
        Me.GroupBox47.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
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
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelTop
        '
        Me.btnCancelTop.Location = New System.Drawing.Point(9, 12)
        Me.btnCancelTop.Name = "btnCancelTop"
        Me.btnCancelTop.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelTop.TabIndex = 95
        Me.btnCancelTop.Text = "Cancel"
        Me.btnCancelTop.UseVisualStyleBackColor = True
        '
        'btnOKTop
        '
        Me.btnOKTop.Location = New System.Drawing.Point(577, 12)
        Me.btnOKTop.Name = "btnOKTop"
        Me.btnOKTop.Size = New System.Drawing.Size(75, 23)
        Me.btnOKTop.TabIndex = 94
        Me.btnOKTop.Text = "OK"
        Me.btnOKTop.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.GroupBox63)
        Me.Panel1.Controls.Add(Me.GroupBox36)
        Me.Panel1.Controls.Add(Me.GroupBox35)
        Me.Panel1.Controls.Add(Me.GroupBox33)
        Me.Panel1.Controls.Add(Me.GroupBox32)
        Me.Panel1.Controls.Add(Me.GroupBox31)
        Me.Panel1.Controls.Add(Me.GroupBox29)
        Me.Panel1.Controls.Add(Me.GroupBox26)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox20)
        Me.Panel1.Controls.Add(Me.GroupBox11)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox8)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox27)
        Me.Panel1.Controls.Add(Me.GroupBox30)
        Me.Panel1.Location = New System.Drawing.Point(6, 41)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(670, 678)
        Me.Panel1.TabIndex = 96
        '
        'GroupBox63
        '
        Me.GroupBox63.Controls.Add(Me.Button1)
        Me.GroupBox63.Location = New System.Drawing.Point(3, 777)
        Me.GroupBox63.Name = "GroupBox63"
        Me.GroupBox63.Size = New System.Drawing.Size(643, 52)
        Me.GroupBox63.TabIndex = 168
        Me.GroupBox63.TabStop = False
        Me.GroupBox63.Text = "5. Lesions / Cytology / Management Plan"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(13, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(624, 23)
        Me.Button1.TabIndex = 50
        Me.Button1.Text = "Lesions / Cytology / Management Plan"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.GroupBox48)
        Me.GroupBox36.Controls.Add(Me.GroupBox55)
        Me.GroupBox36.Location = New System.Drawing.Point(3, 2672)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(643, 1297)
        Me.GroupBox36.TabIndex = 179
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "16. Post-Treatment Summary"
        '
        'GroupBox48
        '
        Me.GroupBox48.Controls.Add(Me.GroupBox61)
        Me.GroupBox48.Controls.Add(Me.GroupBox59)
        Me.GroupBox48.Controls.Add(Me.GroupBox57)
        Me.GroupBox48.Controls.Add(Me.GroupBox49)
        Me.GroupBox48.Location = New System.Drawing.Point(13, 762)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(624, 529)
        Me.GroupBox48.TabIndex = 190
        Me.GroupBox48.TabStop = False
        Me.GroupBox48.Text = "B. Creams: Complete the below questions only if the participant received cream th" & _
    "erapy"
        '
        'GroupBox61
        '
        Me.GroupBox61.Controls.Add(Me.rbcaino)
        Me.GroupBox61.Controls.Add(Me.rbcaiyes)
        Me.GroupBox61.Controls.Add(Me.GroupBox62)
        Me.GroupBox61.Location = New System.Drawing.Point(7, 399)
        Me.GroupBox61.Name = "GroupBox61"
        Me.GroupBox61.Size = New System.Drawing.Size(611, 119)
        Me.GroupBox61.TabIndex = 208
        Me.GroupBox61.TabStop = False
        Me.GroupBox61.Text = "Were application instructions given to the participant"
        '
        'rbcaino
        '
        Me.rbcaino.AutoSize = True
        Me.rbcaino.Location = New System.Drawing.Point(215, 19)
        Me.rbcaino.Name = "rbcaino"
        Me.rbcaino.Size = New System.Drawing.Size(39, 17)
        Me.rbcaino.TabIndex = 210
        Me.rbcaino.TabStop = True
        Me.rbcaino.Text = "No"
        Me.rbcaino.UseVisualStyleBackColor = True
        '
        'rbcaiyes
        '
        Me.rbcaiyes.AutoSize = True
        Me.rbcaiyes.Location = New System.Drawing.Point(8, 19)
        Me.rbcaiyes.Name = "rbcaiyes"
        Me.rbcaiyes.Size = New System.Drawing.Size(43, 17)
        Me.rbcaiyes.TabIndex = 209
        Me.rbcaiyes.TabStop = True
        Me.rbcaiyes.Text = "Yes"
        Me.rbcaiyes.UseVisualStyleBackColor = True
        '
        'GroupBox62
        '
        Me.GroupBox62.Controls.Add(Me.txtcaispec)
        Me.GroupBox62.Location = New System.Drawing.Point(9, 50)
        Me.GroupBox62.Name = "GroupBox62"
        Me.GroupBox62.Size = New System.Drawing.Size(594, 63)
        Me.GroupBox62.TabIndex = 211
        Me.GroupBox62.TabStop = False
        Me.GroupBox62.Text = "If No, Specify"
        '
        'txtcaispec
        '
        Me.txtcaispec.Location = New System.Drawing.Point(6, 19)
        Me.txtcaispec.Name = "txtcaispec"
        Me.txtcaispec.Size = New System.Drawing.Size(582, 33)
        Me.txtcaispec.TabIndex = 212
        Me.txtcaispec.Text = ""
        '
        'GroupBox59
        '
        Me.GroupBox59.Controls.Add(Me.rbcfdno)
        Me.GroupBox59.Controls.Add(Me.rbcfdyes)
        Me.GroupBox59.Controls.Add(Me.GroupBox60)
        Me.GroupBox59.Location = New System.Drawing.Point(7, 274)
        Me.GroupBox59.Name = "GroupBox59"
        Me.GroupBox59.Size = New System.Drawing.Size(611, 119)
        Me.GroupBox59.TabIndex = 203
        Me.GroupBox59.TabStop = False
        Me.GroupBox59.Text = "Was the first does applied"
        '
        'rbcfdno
        '
        Me.rbcfdno.AutoSize = True
        Me.rbcfdno.Location = New System.Drawing.Point(216, 19)
        Me.rbcfdno.Name = "rbcfdno"
        Me.rbcfdno.Size = New System.Drawing.Size(39, 17)
        Me.rbcfdno.TabIndex = 205
        Me.rbcfdno.TabStop = True
        Me.rbcfdno.Text = "No"
        Me.rbcfdno.UseVisualStyleBackColor = True
        '
        'rbcfdyes
        '
        Me.rbcfdyes.AutoSize = True
        Me.rbcfdyes.Location = New System.Drawing.Point(9, 19)
        Me.rbcfdyes.Name = "rbcfdyes"
        Me.rbcfdyes.Size = New System.Drawing.Size(43, 17)
        Me.rbcfdyes.TabIndex = 204
        Me.rbcfdyes.TabStop = True
        Me.rbcfdyes.Text = "Yes"
        Me.rbcfdyes.UseVisualStyleBackColor = True
        '
        'GroupBox60
        '
        Me.GroupBox60.Controls.Add(Me.txtcfdspec)
        Me.GroupBox60.Location = New System.Drawing.Point(9, 50)
        Me.GroupBox60.Name = "GroupBox60"
        Me.GroupBox60.Size = New System.Drawing.Size(594, 63)
        Me.GroupBox60.TabIndex = 206
        Me.GroupBox60.TabStop = False
        Me.GroupBox60.Text = "If No, Specify"
        '
        'txtcfdspec
        '
        Me.txtcfdspec.Location = New System.Drawing.Point(6, 19)
        Me.txtcfdspec.Name = "txtcfdspec"
        Me.txtcfdspec.Size = New System.Drawing.Size(582, 33)
        Me.txtcfdspec.TabIndex = 207
        Me.txtcfdspec.Text = ""
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.rbcpiwf)
        Me.GroupBox57.Controls.Add(Me.rbcpiinert)
        Me.GroupBox57.Controls.Add(Me.rbcpino)
        Me.GroupBox57.Controls.Add(Me.GroupBox58)
        Me.GroupBox57.Location = New System.Drawing.Point(7, 149)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Size = New System.Drawing.Size(611, 119)
        Me.GroupBox57.TabIndex = 197
        Me.GroupBox57.TabStop = False
        Me.GroupBox57.Text = "Was the participant instructed on how to apply the cream"
        '
        'rbcpiwf
        '
        Me.rbcpiwf.AutoSize = True
        Me.rbcpiwf.Location = New System.Drawing.Point(9, 19)
        Me.rbcpiwf.Name = "rbcpiwf"
        Me.rbcpiwf.Size = New System.Drawing.Size(113, 17)
        Me.rbcpiwf.TabIndex = 198
        Me.rbcpiwf.TabStop = True
        Me.rbcpiwf.Text = "Yes, with first dose"
        Me.rbcpiwf.UseVisualStyleBackColor = True
        '
        'rbcpiinert
        '
        Me.rbcpiinert.AutoSize = True
        Me.rbcpiinert.Location = New System.Drawing.Point(171, 19)
        Me.rbcpiinert.Name = "rbcpiinert"
        Me.rbcpiinert.Size = New System.Drawing.Size(123, 17)
        Me.rbcpiinert.TabIndex = 199
        Me.rbcpiinert.TabStop = True
        Me.rbcpiinert.Text = "Yes, with inert cream"
        Me.rbcpiinert.UseVisualStyleBackColor = True
        '
        'rbcpino
        '
        Me.rbcpino.AutoSize = True
        Me.rbcpino.Location = New System.Drawing.Point(466, 19)
        Me.rbcpino.Name = "rbcpino"
        Me.rbcpino.Size = New System.Drawing.Size(39, 17)
        Me.rbcpino.TabIndex = 200
        Me.rbcpino.TabStop = True
        Me.rbcpino.Text = "No"
        Me.rbcpino.UseVisualStyleBackColor = True
        '
        'GroupBox58
        '
        Me.GroupBox58.Controls.Add(Me.txtcpispec)
        Me.GroupBox58.Location = New System.Drawing.Point(9, 50)
        Me.GroupBox58.Name = "GroupBox58"
        Me.GroupBox58.Size = New System.Drawing.Size(594, 63)
        Me.GroupBox58.TabIndex = 201
        Me.GroupBox58.TabStop = False
        Me.GroupBox58.Text = "If No, Specify"
        '
        'txtcpispec
        '
        Me.txtcpispec.Location = New System.Drawing.Point(6, 19)
        Me.txtcpispec.Name = "txtcpispec"
        Me.txtcpispec.Size = New System.Drawing.Size(582, 33)
        Me.txtcpispec.TabIndex = 202
        Me.txtcpispec.Text = ""
        '
        'GroupBox49
        '
        Me.GroupBox49.Controls.Add(Me.rbcadno)
        Me.GroupBox49.Controls.Add(Me.rbcadpres)
        Me.GroupBox49.Controls.Add(Me.rbcaddisp)
        Me.GroupBox49.Controls.Add(Me.GroupBox56)
        Me.GroupBox49.Location = New System.Drawing.Point(7, 24)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Size = New System.Drawing.Size(611, 119)
        Me.GroupBox49.TabIndex = 191
        Me.GroupBox49.TabStop = False
        Me.GroupBox49.Text = "Was agent dispensed to the participant at the site or a prescription given to the" & _
    " participant"
        '
        'rbcadno
        '
        Me.rbcadno.AutoSize = True
        Me.rbcadno.Location = New System.Drawing.Point(466, 19)
        Me.rbcadno.Name = "rbcadno"
        Me.rbcadno.Size = New System.Drawing.Size(39, 17)
        Me.rbcadno.TabIndex = 194
        Me.rbcadno.TabStop = True
        Me.rbcadno.Text = "No"
        Me.rbcadno.UseVisualStyleBackColor = True
        '
        'rbcadpres
        '
        Me.rbcadpres.AutoSize = True
        Me.rbcadpres.Location = New System.Drawing.Point(171, 19)
        Me.rbcadpres.Name = "rbcadpres"
        Me.rbcadpres.Size = New System.Drawing.Size(275, 17)
        Me.rbcadpres.TabIndex = 193
        Me.rbcadpres.TabStop = True
        Me.rbcadpres.Text = "Yes, prescription given (If yes, attach documentation)"
        Me.rbcadpres.UseVisualStyleBackColor = True
        '
        'rbcaddisp
        '
        Me.rbcaddisp.AutoSize = True
        Me.rbcaddisp.Location = New System.Drawing.Point(9, 19)
        Me.rbcaddisp.Name = "rbcaddisp"
        Me.rbcaddisp.Size = New System.Drawing.Size(97, 17)
        Me.rbcaddisp.TabIndex = 192
        Me.rbcaddisp.TabStop = True
        Me.rbcaddisp.Text = "Yes, dispensed"
        Me.rbcaddisp.UseVisualStyleBackColor = True
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.txtcadspec)
        Me.GroupBox56.Location = New System.Drawing.Point(9, 50)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Size = New System.Drawing.Size(594, 63)
        Me.GroupBox56.TabIndex = 195
        Me.GroupBox56.TabStop = False
        Me.GroupBox56.Text = "If No, Specify"
        '
        'txtcadspec
        '
        Me.txtcadspec.Location = New System.Drawing.Point(6, 19)
        Me.txtcadspec.Name = "txtcadspec"
        Me.txtcadspec.Size = New System.Drawing.Size(582, 33)
        Me.txtcadspec.TabIndex = 196
        Me.txtcadspec.Text = ""
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.GroupBox54)
        Me.GroupBox55.Controls.Add(Me.GroupBox52)
        Me.GroupBox55.Controls.Add(Me.GroupBox50)
        Me.GroupBox55.Controls.Add(Me.GroupBox44)
        Me.GroupBox55.Controls.Add(Me.GroupBox37)
        Me.GroupBox55.Controls.Add(Me.GroupBox46)
        Me.GroupBox55.Location = New System.Drawing.Point(13, 19)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Size = New System.Drawing.Size(624, 737)
        Me.GroupBox55.TabIndex = 162
        Me.GroupBox55.TabStop = False
        Me.GroupBox55.Text = "A. Ablative Therapies: Complete the below questions or attach operative note only" & _
    " if the participant received ablative therapy on date of randomization"
        '
        'GroupBox54
        '
        Me.GroupBox54.Controls.Add(Me.txtptcsum)
        Me.GroupBox54.Location = New System.Drawing.Point(6, 665)
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.Size = New System.Drawing.Size(612, 62)
        Me.GroupBox54.TabIndex = 188
        Me.GroupBox54.TabStop = False
        Me.GroupBox54.Text = "Summary of ablation"
        '
        'txtptcsum
        '
        Me.txtptcsum.Location = New System.Drawing.Point(15, 21)
        Me.txtptcsum.Name = "txtptcsum"
        Me.txtptcsum.Size = New System.Drawing.Size(589, 33)
        Me.txtptcsum.TabIndex = 189
        Me.txtptcsum.Text = ""
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.rbptcno)
        Me.GroupBox52.Controls.Add(Me.rbptcyes)
        Me.GroupBox52.Controls.Add(Me.GroupBox53)
        Me.GroupBox52.Location = New System.Drawing.Point(7, 540)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(611, 119)
        Me.GroupBox52.TabIndex = 183
        Me.GroupBox52.TabStop = False
        Me.GroupBox52.Text = "Complications"
        '
        'rbptcno
        '
        Me.rbptcno.AutoSize = True
        Me.rbptcno.Location = New System.Drawing.Point(216, 19)
        Me.rbptcno.Name = "rbptcno"
        Me.rbptcno.Size = New System.Drawing.Size(39, 17)
        Me.rbptcno.TabIndex = 185
        Me.rbptcno.TabStop = True
        Me.rbptcno.Text = "No"
        Me.rbptcno.UseVisualStyleBackColor = True
        '
        'rbptcyes
        '
        Me.rbptcyes.AutoSize = True
        Me.rbptcyes.Location = New System.Drawing.Point(9, 19)
        Me.rbptcyes.Name = "rbptcyes"
        Me.rbptcyes.Size = New System.Drawing.Size(43, 17)
        Me.rbptcyes.TabIndex = 184
        Me.rbptcyes.TabStop = True
        Me.rbptcyes.Text = "Yes"
        Me.rbptcyes.UseVisualStyleBackColor = True
        '
        'GroupBox53
        '
        Me.GroupBox53.Controls.Add(Me.txtptcspec)
        Me.GroupBox53.Location = New System.Drawing.Point(9, 50)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(594, 63)
        Me.GroupBox53.TabIndex = 186
        Me.GroupBox53.TabStop = False
        Me.GroupBox53.Text = "If Yes, Specify why"
        '
        'txtptcspec
        '
        Me.txtptcspec.Location = New System.Drawing.Point(6, 19)
        Me.txtptcspec.Name = "txtptcspec"
        Me.txtptcspec.Size = New System.Drawing.Size(582, 33)
        Me.txtptcspec.TabIndex = 187
        Me.txtptcspec.Text = ""
        '
        'GroupBox50
        '
        Me.GroupBox50.Controls.Add(Me.rbptteno)
        Me.GroupBox50.Controls.Add(Me.rbptteyes)
        Me.GroupBox50.Controls.Add(Me.GroupBox51)
        Me.GroupBox50.Location = New System.Drawing.Point(6, 415)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Size = New System.Drawing.Size(612, 119)
        Me.GroupBox50.TabIndex = 178
        Me.GroupBox50.TabStop = False
        Me.GroupBox50.Text = "Tolerated exam/treatment without problem"
        '
        'rbptteno
        '
        Me.rbptteno.AutoSize = True
        Me.rbptteno.Location = New System.Drawing.Point(216, 19)
        Me.rbptteno.Name = "rbptteno"
        Me.rbptteno.Size = New System.Drawing.Size(39, 17)
        Me.rbptteno.TabIndex = 180
        Me.rbptteno.TabStop = True
        Me.rbptteno.Text = "No"
        Me.rbptteno.UseVisualStyleBackColor = True
        '
        'rbptteyes
        '
        Me.rbptteyes.AutoSize = True
        Me.rbptteyes.Location = New System.Drawing.Point(9, 19)
        Me.rbptteyes.Name = "rbptteyes"
        Me.rbptteyes.Size = New System.Drawing.Size(43, 17)
        Me.rbptteyes.TabIndex = 179
        Me.rbptteyes.TabStop = True
        Me.rbptteyes.Text = "Yes"
        Me.rbptteyes.UseVisualStyleBackColor = True
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.txtpttespe)
        Me.GroupBox51.Location = New System.Drawing.Point(9, 50)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(595, 63)
        Me.GroupBox51.TabIndex = 181
        Me.GroupBox51.TabStop = False
        Me.GroupBox51.Text = "If No, Specify why"
        '
        'txtpttespe
        '
        Me.txtpttespe.Location = New System.Drawing.Point(6, 19)
        Me.txtpttespe.Name = "txtpttespe"
        Me.txtpttespe.Size = New System.Drawing.Size(583, 33)
        Me.txtpttespe.TabIndex = 182
        Me.txtpttespe.Text = ""
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.rbpthano)
        Me.GroupBox44.Controls.Add(Me.rbpthayes)
        Me.GroupBox44.Controls.Add(Me.GroupBox45)
        Me.GroupBox44.Location = New System.Drawing.Point(7, 290)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(609, 119)
        Me.GroupBox44.TabIndex = 173
        Me.GroupBox44.TabStop = False
        Me.GroupBox44.Text = "Hemostasis achieved"
        '
        'rbpthano
        '
        Me.rbpthano.AutoSize = True
        Me.rbpthano.Location = New System.Drawing.Point(216, 19)
        Me.rbpthano.Name = "rbpthano"
        Me.rbpthano.Size = New System.Drawing.Size(39, 17)
        Me.rbpthano.TabIndex = 175
        Me.rbpthano.TabStop = True
        Me.rbpthano.Text = "No"
        Me.rbpthano.UseVisualStyleBackColor = True
        '
        'rbpthayes
        '
        Me.rbpthayes.AutoSize = True
        Me.rbpthayes.Location = New System.Drawing.Point(9, 19)
        Me.rbpthayes.Name = "rbpthayes"
        Me.rbpthayes.Size = New System.Drawing.Size(43, 17)
        Me.rbpthayes.TabIndex = 174
        Me.rbpthayes.TabStop = True
        Me.rbpthayes.Text = "Yes"
        Me.rbpthayes.UseVisualStyleBackColor = True
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.txtpthaspe)
        Me.GroupBox45.Location = New System.Drawing.Point(9, 50)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(594, 63)
        Me.GroupBox45.TabIndex = 176
        Me.GroupBox45.TabStop = False
        Me.GroupBox45.Text = "If No, Specify why"
        '
        'txtpthaspe
        '
        Me.txtpthaspe.Location = New System.Drawing.Point(6, 19)
        Me.txtpthaspe.Name = "txtpthaspe"
        Me.txtpthaspe.Size = New System.Drawing.Size(582, 33)
        Me.txtpthaspe.TabIndex = 177
        Me.txtpthaspe.Text = ""
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.rbptaano)
        Me.GroupBox37.Controls.Add(Me.rbptaayes)
        Me.GroupBox37.Controls.Add(Me.GroupBox43)
        Me.GroupBox37.Location = New System.Drawing.Point(6, 165)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(610, 119)
        Me.GroupBox37.TabIndex = 168
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "Adequate anesthesia"
        '
        'rbptaano
        '
        Me.rbptaano.AutoSize = True
        Me.rbptaano.Location = New System.Drawing.Point(216, 19)
        Me.rbptaano.Name = "rbptaano"
        Me.rbptaano.Size = New System.Drawing.Size(39, 17)
        Me.rbptaano.TabIndex = 170
        Me.rbptaano.TabStop = True
        Me.rbptaano.Text = "No"
        Me.rbptaano.UseVisualStyleBackColor = True
        '
        'rbptaayes
        '
        Me.rbptaayes.AutoSize = True
        Me.rbptaayes.Location = New System.Drawing.Point(9, 19)
        Me.rbptaayes.Name = "rbptaayes"
        Me.rbptaayes.Size = New System.Drawing.Size(43, 17)
        Me.rbptaayes.TabIndex = 169
        Me.rbptaayes.TabStop = True
        Me.rbptaayes.Text = "Yes"
        Me.rbptaayes.UseVisualStyleBackColor = True
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.txtptaspec)
        Me.GroupBox43.Location = New System.Drawing.Point(9, 50)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(595, 63)
        Me.GroupBox43.TabIndex = 171
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "If No, Specify why"
        '
        'txtptaspec
        '
        Me.txtptaspec.Location = New System.Drawing.Point(6, 19)
        Me.txtptaspec.Name = "txtptaspec"
        Me.txtptaspec.Size = New System.Drawing.Size(583, 33)
        Me.txtptaspec.TabIndex = 172
        Me.txtptaspec.Text = ""
        '
        'GroupBox46
        '
        Me.GroupBox46.Controls.Add(Me.rbptacno)
        Me.GroupBox46.Controls.Add(Me.rbptacyes)
        Me.GroupBox46.Controls.Add(Me.GroupBox47)
        Me.GroupBox46.Location = New System.Drawing.Point(6, 40)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Size = New System.Drawing.Size(610, 119)
        Me.GroupBox46.TabIndex = 163
        Me.GroupBox46.TabStop = False
        Me.GroupBox46.Text = "Ablation Complete"
        '
        'rbptacno
        '
        Me.rbptacno.AutoSize = True
        Me.rbptacno.Location = New System.Drawing.Point(216, 19)
        Me.rbptacno.Name = "rbptacno"
        Me.rbptacno.Size = New System.Drawing.Size(39, 17)
        Me.rbptacno.TabIndex = 165
        Me.rbptacno.TabStop = True
        Me.rbptacno.Text = "No"
        Me.rbptacno.UseVisualStyleBackColor = True
        '
        'rbptacyes
        '
        Me.rbptacyes.AutoSize = True
        Me.rbptacyes.Location = New System.Drawing.Point(9, 19)
        Me.rbptacyes.Name = "rbptacyes"
        Me.rbptacyes.Size = New System.Drawing.Size(43, 17)
        Me.rbptacyes.TabIndex = 164
        Me.rbptacyes.TabStop = True
        Me.rbptacyes.Text = "Yes"
        Me.rbptacyes.UseVisualStyleBackColor = True
        '
        'GroupBox47
        '
        Me.GroupBox47.Controls.Add(Me.txtptother)
        Me.GroupBox47.Location = New System.Drawing.Point(9, 50)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(595, 63)
        Me.GroupBox47.TabIndex = 166
        Me.GroupBox47.TabStop = False
        Me.GroupBox47.Text = "If No, Specify why"
        '
        'txtptother
        '
        Me.txtptother.Location = New System.Drawing.Point(6, 19)
        Me.txtptother.Name = "txtptother"
        Me.txtptother.Size = New System.Drawing.Size(583, 33)
        Me.txtptother.TabIndex = 167
        Me.txtptother.Text = ""
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.Label10)
        Me.GroupBox35.Controls.Add(Me.mtxttglate)
        Me.GroupBox35.Controls.Add(Me.mtxttgtrea)
        Me.GroupBox35.Controls.Add(Me.Label6)
        Me.GroupBox35.Controls.Add(Me.Label8)
        Me.GroupBox35.Controls.Add(Me.GroupBox38)
        Me.GroupBox35.Controls.Add(Me.GroupBox39)
        Me.GroupBox35.Controls.Add(Me.GroupBox40)
        Me.GroupBox35.Controls.Add(Me.GroupBox41)
        Me.GroupBox35.Controls.Add(Me.GroupBox42)
        Me.GroupBox35.Location = New System.Drawing.Point(3, 2236)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(643, 430)
        Me.GroupBox35.TabIndex = 178
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "15. Please indicate treatment given or planned"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(188, 13)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Office ablation deferred to a later date:"
        '
        'mtxttglate
        '
        Me.mtxttglate.Checked = False
        Me.mtxttglate.CustomFormat = "M/d/yyyy"
        Me.mtxttglate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mtxttglate.Location = New System.Drawing.Point(222, 64)
        Me.mtxttglate.Name = "mtxttglate"
        Me.mtxttglate.Size = New System.Drawing.Size(110, 20)
        Me.mtxttglate.TabIndex = 144
        '
        'mtxttgtrea
        '
        Me.mtxttgtrea.Checked = False
        Me.mtxttgtrea.CustomFormat = "M/d/yyyy"
        Me.mtxttgtrea.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mtxttgtrea.Location = New System.Drawing.Point(222, 25)
        Me.mtxttgtrea.Name = "mtxttgtrea"
        Me.mtxttgtrea.Size = New System.Drawing.Size(110, 20)
        Me.mtxttgtrea.TabIndex = 143
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(257, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "OR"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(115, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "Date of treatment:"
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.mtxttuadte)
        Me.GroupBox38.Controls.Add(Me.rbtuap)
        Me.GroupBox38.Controls.Add(Me.rbtuai)
        Me.GroupBox38.Controls.Add(Me.Label9)
        Me.GroupBox38.Location = New System.Drawing.Point(13, 330)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(624, 89)
        Me.GroupBox38.TabIndex = 157
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "TUA"
        '
        'mtxttuadte
        '
        Me.mtxttuadte.Checked = False
        Me.mtxttuadte.CustomFormat = "M/d/yyyy"
        Me.mtxttuadte.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mtxttuadte.Location = New System.Drawing.Point(94, 23)
        Me.mtxttuadte.Name = "mtxttuadte"
        Me.mtxttuadte.Size = New System.Drawing.Size(110, 20)
        Me.mtxttuadte.TabIndex = 158
        '
        'rbtuap
        '
        Me.rbtuap.AutoSize = True
        Me.rbtuap.Location = New System.Drawing.Point(213, 55)
        Me.rbtuap.Name = "rbtuap"
        Me.rbtuap.Size = New System.Drawing.Size(63, 17)
        Me.rbtuap.TabIndex = 160
        Me.rbtuap.TabStop = True
        Me.rbtuap.Text = "Perianal"
        Me.rbtuap.UseVisualStyleBackColor = True
        '
        'rbtuai
        '
        Me.rbtuai.AutoSize = True
        Me.rbtuai.Location = New System.Drawing.Point(6, 55)
        Me.rbtuai.Name = "rbtuai"
        Me.rbtuai.Size = New System.Drawing.Size(69, 17)
        Me.rbtuai.TabIndex = 159
        Me.rbtuai.TabStop = True
        Me.rbtuai.Text = "Intra-anal"
        Me.rbtuai.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 13)
        Me.Label9.TabIndex = 71
        Me.Label9.Text = "Date (If known):"
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.rbtgl5p)
        Me.GroupBox39.Controls.Add(Me.rbtgl5i)
        Me.GroupBox39.Location = New System.Drawing.Point(13, 270)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(624, 61)
        Me.GroupBox39.TabIndex = 154
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Self-applied topical Imiquimod 5%"
        '
        'rbtgl5p
        '
        Me.rbtgl5p.AutoSize = True
        Me.rbtgl5p.Location = New System.Drawing.Point(213, 19)
        Me.rbtgl5p.Name = "rbtgl5p"
        Me.rbtgl5p.Size = New System.Drawing.Size(63, 17)
        Me.rbtgl5p.TabIndex = 156
        Me.rbtgl5p.TabStop = True
        Me.rbtgl5p.Text = "Perianal"
        Me.rbtgl5p.UseVisualStyleBackColor = True
        '
        'rbtgl5i
        '
        Me.rbtgl5i.AutoSize = True
        Me.rbtgl5i.Location = New System.Drawing.Point(6, 19)
        Me.rbtgl5i.Name = "rbtgl5i"
        Me.rbtgl5i.Size = New System.Drawing.Size(69, 17)
        Me.rbtgl5i.TabIndex = 155
        Me.rbtgl5i.TabStop = True
        Me.rbtgl5i.Text = "Intra-anal"
        Me.rbtgl5i.UseVisualStyleBackColor = True
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.rbtg5fup)
        Me.GroupBox40.Controls.Add(Me.rbtg5fui)
        Me.GroupBox40.Location = New System.Drawing.Point(13, 210)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(624, 61)
        Me.GroupBox40.TabIndex = 151
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Self-applied topical 5FU 5%"
        '
        'rbtg5fup
        '
        Me.rbtg5fup.AutoSize = True
        Me.rbtg5fup.Location = New System.Drawing.Point(213, 19)
        Me.rbtg5fup.Name = "rbtg5fup"
        Me.rbtg5fup.Size = New System.Drawing.Size(63, 17)
        Me.rbtg5fup.TabIndex = 153
        Me.rbtg5fup.TabStop = True
        Me.rbtg5fup.Text = "Perianal"
        Me.rbtg5fup.UseVisualStyleBackColor = True
        '
        'rbtg5fui
        '
        Me.rbtg5fui.AutoSize = True
        Me.rbtg5fui.Location = New System.Drawing.Point(6, 19)
        Me.rbtg5fui.Name = "rbtg5fui"
        Me.rbtg5fui.Size = New System.Drawing.Size(69, 17)
        Me.rbtg5fui.TabIndex = 152
        Me.rbtg5fui.TabStop = True
        Me.rbtg5fui.Text = "Intra-anal"
        Me.rbtg5fui.UseVisualStyleBackColor = True
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.rbtghep)
        Me.GroupBox41.Controls.Add(Me.rbtghei)
        Me.GroupBox41.Location = New System.Drawing.Point(13, 150)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(624, 61)
        Me.GroupBox41.TabIndex = 148
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Hyfrecation/Electrocautery"
        '
        'rbtghep
        '
        Me.rbtghep.AutoSize = True
        Me.rbtghep.Location = New System.Drawing.Point(213, 19)
        Me.rbtghep.Name = "rbtghep"
        Me.rbtghep.Size = New System.Drawing.Size(63, 17)
        Me.rbtghep.TabIndex = 150
        Me.rbtghep.TabStop = True
        Me.rbtghep.Text = "Perianal"
        Me.rbtghep.UseVisualStyleBackColor = True
        '
        'rbtghei
        '
        Me.rbtghei.AutoSize = True
        Me.rbtghei.Location = New System.Drawing.Point(6, 22)
        Me.rbtghei.Name = "rbtghei"
        Me.rbtghei.Size = New System.Drawing.Size(69, 17)
        Me.rbtghei.TabIndex = 149
        Me.rbtghei.TabStop = True
        Me.rbtghei.Text = "Intra-anal"
        Me.rbtghei.UseVisualStyleBackColor = True
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.rbtgicp)
        Me.GroupBox42.Controls.Add(Me.rbtgici)
        Me.GroupBox42.Location = New System.Drawing.Point(13, 90)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(624, 61)
        Me.GroupBox42.TabIndex = 145
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Text = "Infrared Coagulation"
        '
        'rbtgicp
        '
        Me.rbtgicp.AutoSize = True
        Me.rbtgicp.Location = New System.Drawing.Point(213, 28)
        Me.rbtgicp.Name = "rbtgicp"
        Me.rbtgicp.Size = New System.Drawing.Size(63, 17)
        Me.rbtgicp.TabIndex = 147
        Me.rbtgicp.TabStop = True
        Me.rbtgicp.Text = "Perianal"
        Me.rbtgicp.UseVisualStyleBackColor = True
        '
        'rbtgici
        '
        Me.rbtgici.AutoSize = True
        Me.rbtgici.Location = New System.Drawing.Point(6, 28)
        Me.rbtgici.Name = "rbtgici"
        Me.rbtgici.Size = New System.Drawing.Size(69, 17)
        Me.rbtgici.TabIndex = 146
        Me.rbtgici.TabStop = True
        Me.rbtgici.Text = "Intra-anal"
        Me.rbtgici.UseVisualStyleBackColor = True
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.btnManagementPlan)
        Me.GroupBox33.Location = New System.Drawing.Point(3, 2178)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(643, 52)
        Me.GroupBox33.TabIndex = 177
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "14. Management plan"
        '
        'btnManagementPlan
        '
        Me.btnManagementPlan.Location = New System.Drawing.Point(9, 19)
        Me.btnManagementPlan.Name = "btnManagementPlan"
        Me.btnManagementPlan.Size = New System.Drawing.Size(622, 23)
        Me.btnManagementPlan.TabIndex = 2
        Me.btnManagementPlan.Text = "Lesions / Cytology / Management Plan"
        Me.btnManagementPlan.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.rtInstructions1)
        Me.GroupBox32.Controls.Add(Me.lblInstructions1)
        Me.GroupBox32.Location = New System.Drawing.Point(3, 2095)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(643, 77)
        Me.GroupBox32.TabIndex = 166
        Me.GroupBox32.TabStop = False
        '
        'rtInstructions1
        '
        Me.rtInstructions1.BackColor = System.Drawing.SystemColors.Control
        Me.rtInstructions1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtInstructions1.Location = New System.Drawing.Point(9, 16)
        Me.rtInstructions1.Name = "rtInstructions1"
        Me.rtInstructions1.Size = New System.Drawing.Size(628, 55)
        Me.rtInstructions1.TabIndex = 131
        Me.rtInstructions1.Text = ""
        '
        'lblInstructions1
        '
        Me.lblInstructions1.AutoSize = True
        Me.lblInstructions1.Location = New System.Drawing.Point(13, 16)
        Me.lblInstructions1.Name = "lblInstructions1"
        Me.lblInstructions1.Size = New System.Drawing.Size(0, 13)
        Me.lblInstructions1.TabIndex = 0
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.rbcondytrn)
        Me.GroupBox31.Controls.Add(Me.rbcondytry)
        Me.GroupBox31.Location = New System.Drawing.Point(3, 2041)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(643, 48)
        Me.GroupBox31.TabIndex = 176
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "13. Were condyloma treated"
        '
        'rbcondytrn
        '
        Me.rbcondytrn.AutoSize = True
        Me.rbcondytrn.Location = New System.Drawing.Point(295, 19)
        Me.rbcondytrn.Name = "rbcondytrn"
        Me.rbcondytrn.Size = New System.Drawing.Size(39, 17)
        Me.rbcondytrn.TabIndex = 130
        Me.rbcondytrn.TabStop = True
        Me.rbcondytrn.Text = "No"
        Me.rbcondytrn.UseVisualStyleBackColor = True
        '
        'rbcondytry
        '
        Me.rbcondytry.AutoSize = True
        Me.rbcondytry.Location = New System.Drawing.Point(13, 19)
        Me.rbcondytry.Name = "rbcondytry"
        Me.rbcondytry.Size = New System.Drawing.Size(277, 17)
        Me.rbcondytry.TabIndex = 129
        Me.rbcondytry.TabStop = True
        Me.rbcondytry.Text = "Yes   (If Yes, complete the Condyloma treatment form)"
        Me.rbcondytry.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.txtcomment)
        Me.GroupBox29.Location = New System.Drawing.Point(3, 1974)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(643, 61)
        Me.GroupBox29.TabIndex = 175
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Comments"
        '
        'txtcomment
        '
        Me.txtcomment.Location = New System.Drawing.Point(9, 18)
        Me.txtcomment.Name = "txtcomment"
        Me.txtcomment.Size = New System.Drawing.Size(628, 33)
        Me.txtcomment.TabIndex = 127
        Me.txtcomment.Text = ""
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.rbrndassam)
        Me.GroupBox26.Controls.Add(Me.rbrndasstr)
        Me.GroupBox26.Location = New System.Drawing.Point(3, 1920)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(643, 48)
        Me.GroupBox26.TabIndex = 174
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "11. Randomization Assignment"
        '
        'rbrndassam
        '
        Me.rbrndassam.AutoSize = True
        Me.rbrndassam.Location = New System.Drawing.Point(152, 19)
        Me.rbrndassam.Name = "rbrndassam"
        Me.rbrndassam.Size = New System.Drawing.Size(180, 17)
        Me.rbrndassam.TabIndex = 125
        Me.rbrndassam.TabStop = True
        Me.rbrndassam.Text = "Active Monitoring (continue form)"
        Me.rbrndassam.UseVisualStyleBackColor = True
        '
        'rbrndasstr
        '
        Me.rbrndasstr.AutoSize = True
        Me.rbrndasstr.Location = New System.Drawing.Point(13, 19)
        Me.rbrndasstr.Name = "rbrndasstr"
        Me.rbrndasstr.Size = New System.Drawing.Size(73, 17)
        Me.rbrndasstr.TabIndex = 124
        Me.rbrndasstr.TabStop = True
        Me.rbrndasstr.Text = "Treatment"
        Me.rbrndasstr.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rblchngno)
        Me.GroupBox4.Controls.Add(Me.rblchngyes)
        Me.GroupBox4.Controls.Add(Me.GroupBox24)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 1791)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(643, 123)
        Me.GroupBox4.TabIndex = 173
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "10. Was participant instructed to inform clinician if symptoms develop or worsen o" & _
    "r there is a perceived change in the lesions?"
        '
        'rblchngno
        '
        Me.rblchngno.AutoSize = True
        Me.rblchngno.Location = New System.Drawing.Point(152, 34)
        Me.rblchngno.Name = "rblchngno"
        Me.rblchngno.Size = New System.Drawing.Size(39, 17)
        Me.rblchngno.TabIndex = 120
        Me.rblchngno.TabStop = True
        Me.rblchngno.Text = "No"
        Me.rblchngno.UseVisualStyleBackColor = True
        '
        'rblchngyes
        '
        Me.rblchngyes.AutoSize = True
        Me.rblchngyes.Location = New System.Drawing.Point(13, 34)
        Me.rblchngyes.Name = "rblchngyes"
        Me.rblchngyes.Size = New System.Drawing.Size(43, 17)
        Me.rblchngyes.TabIndex = 119
        Me.rblchngyes.TabStop = True
        Me.rblchngyes.Text = "Yes"
        Me.rblchngyes.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.txtlchngs)
        Me.GroupBox24.Location = New System.Drawing.Point(13, 57)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(624, 63)
        Me.GroupBox24.TabIndex = 121
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "If No, Specify why"
        '
        'txtlchngs
        '
        Me.txtlchngs.Location = New System.Drawing.Point(6, 19)
        Me.txtlchngs.Name = "txtlchngs"
        Me.txtlchngs.Size = New System.Drawing.Size(610, 33)
        Me.txtlchngs.TabIndex = 122
        Me.txtlchngs.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.mtxtfolup)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 1727)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(643, 58)
        Me.GroupBox2.TabIndex = 172
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "9. Next follow-up appointment is scheduled for"
        '
        'mtxtfolup
        '
        Me.mtxtfolup.Checked = False
        Me.mtxtfolup.CustomFormat = "M/d/yyyy"
        Me.mtxtfolup.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mtxtfolup.Location = New System.Drawing.Point(54, 26)
        Me.mtxtfolup.Name = "mtxtfolup"
        Me.mtxtfolup.Size = New System.Drawing.Size(110, 20)
        Me.mtxtfolup.TabIndex = 117
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 116
        Me.Label7.Text = "Date:"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.GroupBox23)
        Me.GroupBox20.Controls.Add(Me.GroupBox21)
        Me.GroupBox20.Controls.Add(Me.GroupBox22)
        Me.GroupBox20.Location = New System.Drawing.Point(3, 1551)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(643, 170)
        Me.GroupBox20.TabIndex = 171
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "8. Clinical Summary for Screening Exam. In the examining clinician's opinion"
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Label3)
        Me.GroupBox23.Controls.Add(Me.rbsesfn)
        Me.GroupBox23.Controls.Add(Me.rbsesfy)
        Me.GroupBox23.Location = New System.Drawing.Point(13, 111)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(624, 40)
        Me.GroupBox23.TabIndex = 111
        Me.GroupBox23.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(134, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(355, 13)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "Screen Failure (Specify reason below and complete Screen Failure Form)?"
        '
        'rbsesfn
        '
        Me.rbsesfn.AutoSize = True
        Me.rbsesfn.Location = New System.Drawing.Point(571, 17)
        Me.rbsesfn.Name = "rbsesfn"
        Me.rbsesfn.Size = New System.Drawing.Size(39, 17)
        Me.rbsesfn.TabIndex = 114
        Me.rbsesfn.TabStop = True
        Me.rbsesfn.Text = "No"
        Me.rbsesfn.UseVisualStyleBackColor = True
        '
        'rbsesfy
        '
        Me.rbsesfy.AutoSize = True
        Me.rbsesfy.Location = New System.Drawing.Point(521, 17)
        Me.rbsesfy.Name = "rbsesfy"
        Me.rbsesfy.Size = New System.Drawing.Size(43, 17)
        Me.rbsesfy.TabIndex = 113
        Me.rbsesfy.TabStop = True
        Me.rbsesfy.Text = "Yes"
        Me.rbsesfy.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label2)
        Me.GroupBox21.Controls.Add(Me.rbsesuscan)
        Me.GroupBox21.Controls.Add(Me.rbsesuscay)
        Me.GroupBox21.Location = New System.Drawing.Point(13, 19)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(624, 40)
        Me.GroupBox21.TabIndex = 103
        Me.GroupBox21.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(277, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(212, 13)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "Is the exam clinically suspicious for cancer?"
        '
        'rbsesuscan
        '
        Me.rbsesuscan.AutoSize = True
        Me.rbsesuscan.Location = New System.Drawing.Point(571, 17)
        Me.rbsesuscan.Name = "rbsesuscan"
        Me.rbsesuscan.Size = New System.Drawing.Size(39, 17)
        Me.rbsesuscan.TabIndex = 106
        Me.rbsesuscan.TabStop = True
        Me.rbsesuscan.Text = "No"
        Me.rbsesuscan.UseVisualStyleBackColor = True
        '
        'rbsesuscay
        '
        Me.rbsesuscay.AutoSize = True
        Me.rbsesuscay.Location = New System.Drawing.Point(521, 17)
        Me.rbsesuscay.Name = "rbsesuscay"
        Me.rbsesuscay.Size = New System.Drawing.Size(43, 17)
        Me.rbsesuscay.TabIndex = 105
        Me.rbsesuscay.TabStop = True
        Me.rbsesuscay.Text = "Yes"
        Me.rbsesuscay.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Label1)
        Me.GroupBox22.Controls.Add(Me.rbseconhsn)
        Me.GroupBox22.Controls.Add(Me.rbseconhsy)
        Me.GroupBox22.Location = New System.Drawing.Point(13, 65)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(624, 40)
        Me.GroupBox22.TabIndex = 107
        Me.GroupBox22.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(119, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(373, 13)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "Is at least one biopsy-confirmed HSIL present that can be followed or treated?"
        '
        'rbseconhsn
        '
        Me.rbseconhsn.AutoSize = True
        Me.rbseconhsn.Location = New System.Drawing.Point(571, 14)
        Me.rbseconhsn.Name = "rbseconhsn"
        Me.rbseconhsn.Size = New System.Drawing.Size(39, 17)
        Me.rbseconhsn.TabIndex = 110
        Me.rbseconhsn.TabStop = True
        Me.rbseconhsn.Text = "No"
        Me.rbseconhsn.UseVisualStyleBackColor = True
        '
        'rbseconhsy
        '
        Me.rbseconhsy.AutoSize = True
        Me.rbseconhsy.Location = New System.Drawing.Point(521, 14)
        Me.rbseconhsy.Name = "rbseconhsy"
        Me.rbseconhsy.Size = New System.Drawing.Size(43, 17)
        Me.rbseconhsy.TabIndex = 109
        Me.rbseconhsy.TabStop = True
        Me.rbseconhsy.Text = "Yes"
        Me.rbseconhsy.UseVisualStyleBackColor = True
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
        Me.GroupBox11.Controls.Add(Me.rbosino)
        Me.GroupBox11.Controls.Add(Me.rbosiyes)
        Me.GroupBox11.Location = New System.Drawing.Point(3, 1006)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(643, 539)
        Me.GroupBox11.TabIndex = 170
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "7. Other significant clinical findings"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.txtosigcfbl)
        Me.GroupBox25.Controls.Add(Me.rbosigcfblp)
        Me.GroupBox25.Controls.Add(Me.rbosigcfbli)
        Me.GroupBox25.Controls.Add(Me.cbosigcfbl)
        Me.GroupBox25.Location = New System.Drawing.Point(15, 42)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox25.TabIndex = 102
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
        Me.GroupBox19.Controls.Add(Me.txtosiothd)
        Me.GroupBox19.Controls.Add(Me.rbosiothp)
        Me.GroupBox19.Controls.Add(Me.rbosiothi)
        Me.GroupBox19.Controls.Add(Me.cbosioth)
        Me.GroupBox19.Location = New System.Drawing.Point(15, 462)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(624, 61)
        Me.GroupBox19.TabIndex = 97
        Me.GroupBox19.TabStop = False
        '
        'txtosiothd
        '
        Me.txtosiothd.Location = New System.Drawing.Point(243, 19)
        Me.txtosiothd.Name = "txtosiothd"
        Me.txtosiothd.Size = New System.Drawing.Size(373, 33)
        Me.txtosiothd.TabIndex = 101
        Me.txtosiothd.Text = ""
        '
        'rbosiothp
        '
        Me.rbosiothp.AutoSize = True
        Me.rbosiothp.Location = New System.Drawing.Point(172, 26)
        Me.rbosiothp.Name = "rbosiothp"
        Me.rbosiothp.Size = New System.Drawing.Size(63, 17)
        Me.rbosiothp.TabIndex = 100
        Me.rbosiothp.TabStop = True
        Me.rbosiothp.Text = "Perianal"
        Me.rbosiothp.UseVisualStyleBackColor = True
        '
        'rbosiothi
        '
        Me.rbosiothi.AutoSize = True
        Me.rbosiothi.Location = New System.Drawing.Point(97, 26)
        Me.rbosiothi.Name = "rbosiothi"
        Me.rbosiothi.Size = New System.Drawing.Size(69, 17)
        Me.rbosiothi.TabIndex = 99
        Me.rbosiothi.TabStop = True
        Me.rbosiothi.Text = "Intra-anal"
        Me.rbosiothi.UseVisualStyleBackColor = True
        '
        'cbosioth
        '
        Me.cbosioth.AutoSize = True
        Me.cbosioth.Location = New System.Drawing.Point(6, 26)
        Me.cbosioth.Name = "cbosioth"
        Me.cbosioth.Size = New System.Drawing.Size(52, 17)
        Me.cbosioth.TabIndex = 98
        Me.cbosioth.Text = "Other"
        Me.cbosioth.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.txtosiexcd)
        Me.GroupBox16.Controls.Add(Me.rbosiexcp)
        Me.GroupBox16.Controls.Add(Me.rbosiexci)
        Me.GroupBox16.Controls.Add(Me.cbosiexc)
        Me.GroupBox16.Location = New System.Drawing.Point(15, 402)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(624, 61)
        Me.GroupBox16.TabIndex = 92
        Me.GroupBox16.TabStop = False
        '
        'txtosiexcd
        '
        Me.txtosiexcd.Location = New System.Drawing.Point(243, 19)
        Me.txtosiexcd.Name = "txtosiexcd"
        Me.txtosiexcd.Size = New System.Drawing.Size(373, 33)
        Me.txtosiexcd.TabIndex = 96
        Me.txtosiexcd.Text = ""
        '
        'rbosiexcp
        '
        Me.rbosiexcp.AutoSize = True
        Me.rbosiexcp.Location = New System.Drawing.Point(172, 26)
        Me.rbosiexcp.Name = "rbosiexcp"
        Me.rbosiexcp.Size = New System.Drawing.Size(63, 17)
        Me.rbosiexcp.TabIndex = 95
        Me.rbosiexcp.TabStop = True
        Me.rbosiexcp.Text = "Perianal"
        Me.rbosiexcp.UseVisualStyleBackColor = True
        '
        'rbosiexci
        '
        Me.rbosiexci.AutoSize = True
        Me.rbosiexci.Location = New System.Drawing.Point(97, 26)
        Me.rbosiexci.Name = "rbosiexci"
        Me.rbosiexci.Size = New System.Drawing.Size(69, 17)
        Me.rbosiexci.TabIndex = 94
        Me.rbosiexci.TabStop = True
        Me.rbosiexci.Text = "Intra-anal"
        Me.rbosiexci.UseVisualStyleBackColor = True
        '
        'cbosiexc
        '
        Me.cbosiexc.AutoSize = True
        Me.cbosiexc.Location = New System.Drawing.Point(6, 26)
        Me.cbosiexc.Name = "cbosiexc"
        Me.cbosiexc.Size = New System.Drawing.Size(78, 17)
        Me.cbosiexc.TabIndex = 93
        Me.cbosiexc.Text = "Excoriation"
        Me.cbosiexc.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.txtosihsvd)
        Me.GroupBox17.Controls.Add(Me.rbosihsvp)
        Me.GroupBox17.Controls.Add(Me.rbosihsvi)
        Me.GroupBox17.Controls.Add(Me.cbosihsv)
        Me.GroupBox17.Location = New System.Drawing.Point(15, 342)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(624, 61)
        Me.GroupBox17.TabIndex = 86
        Me.GroupBox17.TabStop = False
        '
        'txtosihsvd
        '
        Me.txtosihsvd.Location = New System.Drawing.Point(243, 19)
        Me.txtosihsvd.Name = "txtosihsvd"
        Me.txtosihsvd.Size = New System.Drawing.Size(373, 33)
        Me.txtosihsvd.TabIndex = 91
        Me.txtosihsvd.Text = ""
        '
        'rbosihsvp
        '
        Me.rbosihsvp.AutoSize = True
        Me.rbosihsvp.Location = New System.Drawing.Point(172, 26)
        Me.rbosihsvp.Name = "rbosihsvp"
        Me.rbosihsvp.Size = New System.Drawing.Size(63, 17)
        Me.rbosihsvp.TabIndex = 89
        Me.rbosihsvp.TabStop = True
        Me.rbosihsvp.Text = "Perianal"
        Me.rbosihsvp.UseVisualStyleBackColor = True
        '
        'rbosihsvi
        '
        Me.rbosihsvi.AutoSize = True
        Me.rbosihsvi.Location = New System.Drawing.Point(97, 26)
        Me.rbosihsvi.Name = "rbosihsvi"
        Me.rbosihsvi.Size = New System.Drawing.Size(69, 17)
        Me.rbosihsvi.TabIndex = 88
        Me.rbosihsvi.TabStop = True
        Me.rbosihsvi.Text = "Intra-anal"
        Me.rbosihsvi.UseVisualStyleBackColor = True
        '
        'cbosihsv
        '
        Me.cbosihsv.AutoSize = True
        Me.cbosihsv.Location = New System.Drawing.Point(6, 26)
        Me.cbosihsv.Name = "cbosihsv"
        Me.cbosihsv.Size = New System.Drawing.Size(48, 17)
        Me.cbosihsv.TabIndex = 87
        Me.cbosihsv.Text = "HSV"
        Me.cbosihsv.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.txtosiscrd)
        Me.GroupBox18.Controls.Add(Me.rbosiscrp)
        Me.GroupBox18.Controls.Add(Me.rbosiscri)
        Me.GroupBox18.Controls.Add(Me.cbosiscr)
        Me.GroupBox18.Location = New System.Drawing.Point(15, 282)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(624, 61)
        Me.GroupBox18.TabIndex = 81
        Me.GroupBox18.TabStop = False
        '
        'txtosiscrd
        '
        Me.txtosiscrd.Location = New System.Drawing.Point(243, 19)
        Me.txtosiscrd.Name = "txtosiscrd"
        Me.txtosiscrd.Size = New System.Drawing.Size(373, 33)
        Me.txtosiscrd.TabIndex = 85
        Me.txtosiscrd.Text = ""
        '
        'rbosiscrp
        '
        Me.rbosiscrp.AutoSize = True
        Me.rbosiscrp.Location = New System.Drawing.Point(172, 26)
        Me.rbosiscrp.Name = "rbosiscrp"
        Me.rbosiscrp.Size = New System.Drawing.Size(63, 17)
        Me.rbosiscrp.TabIndex = 84
        Me.rbosiscrp.TabStop = True
        Me.rbosiscrp.Text = "Perianal"
        Me.rbosiscrp.UseVisualStyleBackColor = True
        '
        'rbosiscri
        '
        Me.rbosiscri.AutoSize = True
        Me.rbosiscri.Location = New System.Drawing.Point(97, 26)
        Me.rbosiscri.Name = "rbosiscri"
        Me.rbosiscri.Size = New System.Drawing.Size(69, 17)
        Me.rbosiscri.TabIndex = 83
        Me.rbosiscri.TabStop = True
        Me.rbosiscri.Text = "Intra-anal"
        Me.rbosiscri.UseVisualStyleBackColor = True
        '
        'cbosiscr
        '
        Me.cbosiscr.AutoSize = True
        Me.cbosiscr.Location = New System.Drawing.Point(6, 26)
        Me.cbosiscr.Name = "cbosiscr"
        Me.cbosiscr.Size = New System.Drawing.Size(48, 17)
        Me.cbosiscr.TabIndex = 82
        Me.cbosiscr.Text = "Scar"
        Me.cbosiscr.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.txtosifstd)
        Me.GroupBox15.Controls.Add(Me.rbosifstp)
        Me.GroupBox15.Controls.Add(Me.rbosifsti)
        Me.GroupBox15.Controls.Add(Me.cbosifst)
        Me.GroupBox15.Location = New System.Drawing.Point(15, 222)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(624, 61)
        Me.GroupBox15.TabIndex = 76
        Me.GroupBox15.TabStop = False
        '
        'txtosifstd
        '
        Me.txtosifstd.Location = New System.Drawing.Point(243, 19)
        Me.txtosifstd.Name = "txtosifstd"
        Me.txtosifstd.Size = New System.Drawing.Size(373, 33)
        Me.txtosifstd.TabIndex = 80
        Me.txtosifstd.Text = ""
        '
        'rbosifstp
        '
        Me.rbosifstp.AutoSize = True
        Me.rbosifstp.Location = New System.Drawing.Point(172, 26)
        Me.rbosifstp.Name = "rbosifstp"
        Me.rbosifstp.Size = New System.Drawing.Size(63, 17)
        Me.rbosifstp.TabIndex = 79
        Me.rbosifstp.TabStop = True
        Me.rbosifstp.Text = "Perianal"
        Me.rbosifstp.UseVisualStyleBackColor = True
        '
        'rbosifsti
        '
        Me.rbosifsti.AutoSize = True
        Me.rbosifsti.Location = New System.Drawing.Point(97, 26)
        Me.rbosifsti.Name = "rbosifsti"
        Me.rbosifsti.Size = New System.Drawing.Size(69, 17)
        Me.rbosifsti.TabIndex = 78
        Me.rbosifsti.TabStop = True
        Me.rbosifsti.Text = "Intra-anal"
        Me.rbosifsti.UseVisualStyleBackColor = True
        '
        'cbosifst
        '
        Me.cbosifst.AutoSize = True
        Me.cbosifst.Location = New System.Drawing.Point(6, 26)
        Me.cbosifst.Name = "cbosifst"
        Me.cbosifst.Size = New System.Drawing.Size(56, 17)
        Me.cbosifst.TabIndex = 77
        Me.cbosifst.Text = "Fistula"
        Me.cbosifst.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.txtosifisd)
        Me.GroupBox14.Controls.Add(Me.rbosifisp)
        Me.GroupBox14.Controls.Add(Me.rbosifisi)
        Me.GroupBox14.Controls.Add(Me.cbosifis)
        Me.GroupBox14.Location = New System.Drawing.Point(15, 162)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(624, 61)
        Me.GroupBox14.TabIndex = 71
        Me.GroupBox14.TabStop = False
        '
        'txtosifisd
        '
        Me.txtosifisd.Location = New System.Drawing.Point(243, 19)
        Me.txtosifisd.Name = "txtosifisd"
        Me.txtosifisd.Size = New System.Drawing.Size(373, 33)
        Me.txtosifisd.TabIndex = 75
        Me.txtosifisd.Text = ""
        '
        'rbosifisp
        '
        Me.rbosifisp.AutoSize = True
        Me.rbosifisp.Location = New System.Drawing.Point(172, 26)
        Me.rbosifisp.Name = "rbosifisp"
        Me.rbosifisp.Size = New System.Drawing.Size(63, 17)
        Me.rbosifisp.TabIndex = 74
        Me.rbosifisp.TabStop = True
        Me.rbosifisp.Text = "Perianal"
        Me.rbosifisp.UseVisualStyleBackColor = True
        '
        'rbosifisi
        '
        Me.rbosifisi.AutoSize = True
        Me.rbosifisi.Location = New System.Drawing.Point(97, 26)
        Me.rbosifisi.Name = "rbosifisi"
        Me.rbosifisi.Size = New System.Drawing.Size(69, 17)
        Me.rbosifisi.TabIndex = 73
        Me.rbosifisi.TabStop = True
        Me.rbosifisi.Text = "Intra-anal"
        Me.rbosifisi.UseVisualStyleBackColor = True
        '
        'cbosifis
        '
        Me.cbosifis.AutoSize = True
        Me.cbosifis.Location = New System.Drawing.Point(6, 26)
        Me.cbosifis.Name = "cbosifis"
        Me.cbosifis.Size = New System.Drawing.Size(59, 17)
        Me.cbosifis.TabIndex = 72
        Me.cbosifis.Text = "Fissure"
        Me.cbosifis.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.txtosihemd)
        Me.GroupBox13.Controls.Add(Me.rbosihemp)
        Me.GroupBox13.Controls.Add(Me.rbosihemi)
        Me.GroupBox13.Controls.Add(Me.cbosihem)
        Me.GroupBox13.Location = New System.Drawing.Point(15, 102)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(624, 61)
        Me.GroupBox13.TabIndex = 66
        Me.GroupBox13.TabStop = False
        '
        'txtosihemd
        '
        Me.txtosihemd.Location = New System.Drawing.Point(243, 19)
        Me.txtosihemd.Name = "txtosihemd"
        Me.txtosihemd.Size = New System.Drawing.Size(373, 33)
        Me.txtosihemd.TabIndex = 70
        Me.txtosihemd.Text = ""
        '
        'rbosihemp
        '
        Me.rbosihemp.AutoSize = True
        Me.rbosihemp.Location = New System.Drawing.Point(172, 26)
        Me.rbosihemp.Name = "rbosihemp"
        Me.rbosihemp.Size = New System.Drawing.Size(63, 17)
        Me.rbosihemp.TabIndex = 69
        Me.rbosihemp.TabStop = True
        Me.rbosihemp.Text = "Perianal"
        Me.rbosihemp.UseVisualStyleBackColor = True
        '
        'rbosihemi
        '
        Me.rbosihemi.AutoSize = True
        Me.rbosihemi.Location = New System.Drawing.Point(97, 26)
        Me.rbosihemi.Name = "rbosihemi"
        Me.rbosihemi.Size = New System.Drawing.Size(69, 17)
        Me.rbosihemi.TabIndex = 68
        Me.rbosihemi.TabStop = True
        Me.rbosihemi.Text = "Intra-anal"
        Me.rbosihemi.UseVisualStyleBackColor = True
        '
        'cbosihem
        '
        Me.cbosihem.AutoSize = True
        Me.cbosihem.Location = New System.Drawing.Point(6, 26)
        Me.cbosihem.Name = "cbosihem"
        Me.cbosihem.Size = New System.Drawing.Size(85, 17)
        Me.cbosihem.TabIndex = 67
        Me.cbosihem.Text = "Hemorrhoids"
        Me.cbosihem.UseVisualStyleBackColor = True
        '
        'rbosino
        '
        Me.rbosino.AutoSize = True
        Me.rbosino.Location = New System.Drawing.Point(253, 19)
        Me.rbosino.Name = "rbosino"
        Me.rbosino.Size = New System.Drawing.Size(39, 17)
        Me.rbosino.TabIndex = 65
        Me.rbosino.TabStop = True
        Me.rbosino.Text = "No"
        Me.rbosino.UseVisualStyleBackColor = True
        '
        'rbosiyes
        '
        Me.rbosiyes.AutoSize = True
        Me.rbosiyes.Location = New System.Drawing.Point(13, 19)
        Me.rbosiyes.Name = "rbosiyes"
        Me.rbosiyes.Size = New System.Drawing.Size(189, 17)
        Me.rbosiyes.TabIndex = 64
        Me.rbosiyes.TabStop = True
        Me.rbosiyes.Text = "Yes   (If Yes, select findings below)"
        Me.rbosiyes.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbhrano)
        Me.GroupBox3.Controls.Add(Me.rbhrayes)
        Me.GroupBox3.Controls.Add(Me.GroupBox12)
        Me.GroupBox3.Controls.Add(Me.cbhraprola)
        Me.GroupBox3.Controls.Add(Me.cbhrableed)
        Me.GroupBox3.Controls.Add(Me.cbhrastool)
        Me.GroupBox3.Controls.Add(Me.cbhradiffu)
        Me.GroupBox3.Controls.Add(Me.cbhrapaint)
        Me.GroupBox3.Controls.Add(Me.cbhrahemor)
        Me.GroupBox3.Controls.Add(Me.cbhraswell)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 835)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(643, 165)
        Me.GroupBox3.TabIndex = 169
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "6. Was HRA exam adequate"
        '
        'rbhrano
        '
        Me.rbhrano.AutoSize = True
        Me.rbhrano.Location = New System.Drawing.Point(281, 19)
        Me.rbhrano.Name = "rbhrano"
        Me.rbhrano.Size = New System.Drawing.Size(133, 17)
        Me.rbhrano.TabIndex = 53
        Me.rbhrano.TabStop = True
        Me.rbhrano.Text = "No   (If No, select why)"
        Me.rbhrano.UseVisualStyleBackColor = True
        '
        'rbhrayes
        '
        Me.rbhrayes.AutoSize = True
        Me.rbhrayes.Location = New System.Drawing.Point(13, 19)
        Me.rbhrayes.Name = "rbhrayes"
        Me.rbhrayes.Size = New System.Drawing.Size(43, 17)
        Me.rbhrayes.TabIndex = 52
        Me.rbhrayes.TabStop = True
        Me.rbhrayes.Text = "Yes"
        Me.rbhrayes.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txthraothe)
        Me.GroupBox12.Location = New System.Drawing.Point(13, 94)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(624, 62)
        Me.GroupBox12.TabIndex = 61
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Other"
        '
        'txthraothe
        '
        Me.txthraothe.Location = New System.Drawing.Point(6, 19)
        Me.txthraothe.Name = "txthraothe"
        Me.txthraothe.Size = New System.Drawing.Size(610, 33)
        Me.txthraothe.TabIndex = 62
        Me.txthraothe.Text = ""
        '
        'cbhraprola
        '
        Me.cbhraprola.AutoSize = True
        Me.cbhraprola.Location = New System.Drawing.Point(175, 71)
        Me.cbhraprola.Name = "cbhraprola"
        Me.cbhraprola.Size = New System.Drawing.Size(75, 17)
        Me.cbhraprola.TabIndex = 59
        Me.cbhraprola.Text = "Prolapsing"
        Me.cbhraprola.UseVisualStyleBackColor = True
        '
        'cbhrableed
        '
        Me.cbhrableed.AutoSize = True
        Me.cbhrableed.Location = New System.Drawing.Point(302, 48)
        Me.cbhrableed.Name = "cbhrableed"
        Me.cbhrableed.Size = New System.Drawing.Size(67, 17)
        Me.cbhrableed.TabIndex = 56
        Me.cbhrableed.Text = "Bleeding"
        Me.cbhrableed.UseVisualStyleBackColor = True
        '
        'cbhrastool
        '
        Me.cbhrastool.AutoSize = True
        Me.cbhrastool.Location = New System.Drawing.Point(175, 48)
        Me.cbhrastool.Name = "cbhrastool"
        Me.cbhrastool.Size = New System.Drawing.Size(50, 17)
        Me.cbhrastool.TabIndex = 55
        Me.cbhrastool.Text = "Stool"
        Me.cbhrastool.UseVisualStyleBackColor = True
        '
        'cbhradiffu
        '
        Me.cbhradiffu.AutoSize = True
        Me.cbhradiffu.Location = New System.Drawing.Point(302, 71)
        Me.cbhradiffu.Name = "cbhradiffu"
        Me.cbhradiffu.Size = New System.Drawing.Size(87, 17)
        Me.cbhradiffu.TabIndex = 60
        Me.cbhradiffu.Text = "Diffuse warts"
        Me.cbhradiffu.UseVisualStyleBackColor = True
        '
        'cbhrapaint
        '
        Me.cbhrapaint.AutoSize = True
        Me.cbhrapaint.Location = New System.Drawing.Point(13, 71)
        Me.cbhrapaint.Name = "cbhrapaint"
        Me.cbhrapaint.Size = New System.Drawing.Size(136, 17)
        Me.cbhrapaint.TabIndex = 58
        Me.cbhrapaint.Text = "Pain/Unable to tolerate"
        Me.cbhrapaint.UseVisualStyleBackColor = True
        '
        'cbhrahemor
        '
        Me.cbhrahemor.AutoSize = True
        Me.cbhrahemor.Location = New System.Drawing.Point(433, 48)
        Me.cbhrahemor.Name = "cbhrahemor"
        Me.cbhrahemor.Size = New System.Drawing.Size(85, 17)
        Me.cbhrahemor.TabIndex = 57
        Me.cbhrahemor.Text = "Hemorrhoids"
        Me.cbhrahemor.UseVisualStyleBackColor = True
        '
        'cbhraswell
        '
        Me.cbhraswell.AutoSize = True
        Me.cbhraswell.Location = New System.Drawing.Point(13, 48)
        Me.cbhraswell.Name = "cbhraswell"
        Me.cbhraswell.Size = New System.Drawing.Size(65, 17)
        Me.cbhraswell.TabIndex = 54
        Me.cbhraswell.Text = "Swelling"
        Me.cbhraswell.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rbindnc)
        Me.GroupBox8.Controls.Add(Me.rbinno)
        Me.GroupBox8.Controls.Add(Me.rbinyes)
        Me.GroupBox8.Controls.Add(Me.GroupBox9)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 656)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(643, 115)
        Me.GroupBox8.TabIndex = 167
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "4. Inguinal nodes normal"
        '
        'rbindnc
        '
        Me.rbindnc.AutoSize = True
        Me.rbindnc.Location = New System.Drawing.Point(281, 19)
        Me.rbindnc.Name = "rbindnc"
        Me.rbindnc.Size = New System.Drawing.Size(115, 17)
        Me.rbindnc.TabIndex = 46
        Me.rbindnc.TabStop = True
        Me.rbindnc.Text = "Data Not Collected"
        Me.rbindnc.UseVisualStyleBackColor = True
        '
        'rbinno
        '
        Me.rbinno.AutoSize = True
        Me.rbinno.Location = New System.Drawing.Point(152, 19)
        Me.rbinno.Name = "rbinno"
        Me.rbinno.Size = New System.Drawing.Size(39, 17)
        Me.rbinno.TabIndex = 45
        Me.rbinno.TabStop = True
        Me.rbinno.Text = "No"
        Me.rbinno.UseVisualStyleBackColor = True
        '
        'rbinyes
        '
        Me.rbinyes.AutoSize = True
        Me.rbinyes.Location = New System.Drawing.Point(13, 19)
        Me.rbinyes.Name = "rbinyes"
        Me.rbinyes.Size = New System.Drawing.Size(43, 17)
        Me.rbinyes.TabIndex = 44
        Me.rbinyes.TabStop = True
        Me.rbinyes.Text = "Yes"
        Me.rbinyes.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtinspeci)
        Me.GroupBox9.Location = New System.Drawing.Point(13, 42)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(624, 63)
        Me.GroupBox9.TabIndex = 47
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "If No, data not collected, or there were significant findings, specify"
        '
        'txtinspeci
        '
        Me.txtinspeci.Location = New System.Drawing.Point(6, 19)
        Me.txtinspeci.Name = "txtinspeci"
        Me.txtinspeci.Size = New System.Drawing.Size(612, 33)
        Me.txtinspeci.TabIndex = 48
        Me.txtinspeci.Text = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cbdrprnor)
        Me.GroupBox5.Controls.Add(Me.rbdrnrmlna)
        Me.GroupBox5.Controls.Add(Me.rbdrnrmlno)
        Me.GroupBox5.Controls.Add(Me.rbdrnrmlye)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Controls.Add(Me.cbdrsuspca)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.cbdrhardma)
        Me.GroupBox5.Controls.Add(Me.cbdrulcer)
        Me.GroupBox5.Controls.Add(Me.cbdrindura)
        Me.GroupBox5.Controls.Add(Me.cbdrthicke)
        Me.GroupBox5.Controls.Add(Me.cbdrgranul)
        Me.GroupBox5.Controls.Add(Me.cbdrwarty)
        Me.GroupBox5.Controls.Add(Me.cbdranalpa)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 389)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(643, 261)
        Me.GroupBox5.TabIndex = 165
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "3. DARE normal"
        '
        'cbdrprnor
        '
        Me.cbdrprnor.AutoSize = True
        Me.cbdrprnor.Location = New System.Drawing.Point(13, 94)
        Me.cbdrprnor.Name = "cbdrprnor"
        Me.cbdrprnor.Size = New System.Drawing.Size(111, 17)
        Me.cbdrprnor.TabIndex = 38
        Me.cbdrprnor.Text = "Prostate abnormal"
        Me.cbdrprnor.UseVisualStyleBackColor = True
        '
        'rbdrnrmlna
        '
        Me.rbdrnrmlna.AutoSize = True
        Me.rbdrnrmlna.Location = New System.Drawing.Point(351, 19)
        Me.rbdrnrmlna.Name = "rbdrnrmlna"
        Me.rbdrnrmlna.Size = New System.Drawing.Size(45, 17)
        Me.rbdrnrmlna.TabIndex = 29
        Me.rbdrnrmlna.TabStop = True
        Me.rbdrnrmlna.Text = "N/A"
        Me.rbdrnrmlna.UseVisualStyleBackColor = True
        '
        'rbdrnrmlno
        '
        Me.rbdrnrmlno.AutoSize = True
        Me.rbdrnrmlno.Location = New System.Drawing.Point(88, 19)
        Me.rbdrnrmlno.Name = "rbdrnrmlno"
        Me.rbdrnrmlno.Size = New System.Drawing.Size(232, 17)
        Me.rbdrnrmlno.TabIndex = 28
        Me.rbdrnrmlno.TabStop = True
        Me.rbdrnrmlno.Text = "No   (If No, select applicable findings below)"
        Me.rbdrnrmlno.UseVisualStyleBackColor = True
        '
        'rbdrnrmlye
        '
        Me.rbdrnrmlye.AutoSize = True
        Me.rbdrnrmlye.Location = New System.Drawing.Point(13, 19)
        Me.rbdrnrmlye.Name = "rbdrnrmlye"
        Me.rbdrnrmlye.Size = New System.Drawing.Size(43, 17)
        Me.rbdrnrmlye.TabIndex = 27
        Me.rbdrnrmlye.TabStop = True
        Me.rbdrnrmlye.Text = "Yes"
        Me.rbdrnrmlye.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtdrdescr)
        Me.GroupBox7.Location = New System.Drawing.Point(13, 126)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(624, 63)
        Me.GroupBox7.TabIndex = 39
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Focal pain on DARE. If present, indicate location and describe abnormality"
        '
        'txtdrdescr
        '
        Me.txtdrdescr.Location = New System.Drawing.Point(6, 19)
        Me.txtdrdescr.Name = "txtdrdescr"
        Me.txtdrdescr.Size = New System.Drawing.Size(610, 33)
        Me.txtdrdescr.TabIndex = 40
        Me.txtdrdescr.Text = ""
        '
        'cbdrsuspca
        '
        Me.cbdrsuspca.AutoSize = True
        Me.cbdrsuspca.Location = New System.Drawing.Point(439, 71)
        Me.cbdrsuspca.Name = "cbdrsuspca"
        Me.cbdrsuspca.Size = New System.Drawing.Size(128, 17)
        Me.cbdrsuspca.TabIndex = 37
        Me.cbdrsuspca.Text = "Suspicious for cancer"
        Me.cbdrsuspca.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtdrother)
        Me.GroupBox6.Location = New System.Drawing.Point(13, 195)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(624, 61)
        Me.GroupBox6.TabIndex = 41
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Other"
        '
        'txtdrother
        '
        Me.txtdrother.Location = New System.Drawing.Point(6, 19)
        Me.txtdrother.Name = "txtdrother"
        Me.txtdrother.Size = New System.Drawing.Size(612, 33)
        Me.txtdrother.TabIndex = 42
        Me.txtdrother.Text = ""
        '
        'cbdrhardma
        '
        Me.cbdrhardma.AutoSize = True
        Me.cbdrhardma.Location = New System.Drawing.Point(155, 71)
        Me.cbdrhardma.Name = "cbdrhardma"
        Me.cbdrhardma.Size = New System.Drawing.Size(76, 17)
        Me.cbdrhardma.TabIndex = 35
        Me.cbdrhardma.Text = "Hard mass"
        Me.cbdrhardma.UseVisualStyleBackColor = True
        '
        'cbdrulcer
        '
        Me.cbdrulcer.AutoSize = True
        Me.cbdrulcer.Location = New System.Drawing.Point(439, 48)
        Me.cbdrulcer.Name = "cbdrulcer"
        Me.cbdrulcer.Size = New System.Drawing.Size(86, 17)
        Me.cbdrulcer.TabIndex = 33
        Me.cbdrulcer.Text = "Ulcer/fissure"
        Me.cbdrulcer.UseVisualStyleBackColor = True
        '
        'cbdrindura
        '
        Me.cbdrindura.AutoSize = True
        Me.cbdrindura.Location = New System.Drawing.Point(155, 48)
        Me.cbdrindura.Name = "cbdrindura"
        Me.cbdrindura.Size = New System.Drawing.Size(73, 17)
        Me.cbdrindura.TabIndex = 31
        Me.cbdrindura.Text = "Induration"
        Me.cbdrindura.UseVisualStyleBackColor = True
        '
        'cbdrthicke
        '
        Me.cbdrthicke.AutoSize = True
        Me.cbdrthicke.Location = New System.Drawing.Point(302, 71)
        Me.cbdrthicke.Name = "cbdrthicke"
        Me.cbdrthicke.Size = New System.Drawing.Size(79, 17)
        Me.cbdrthicke.TabIndex = 36
        Me.cbdrthicke.Text = "Thickening"
        Me.cbdrthicke.UseVisualStyleBackColor = True
        '
        'cbdrgranul
        '
        Me.cbdrgranul.AutoSize = True
        Me.cbdrgranul.Location = New System.Drawing.Point(13, 71)
        Me.cbdrgranul.Name = "cbdrgranul"
        Me.cbdrgranul.Size = New System.Drawing.Size(76, 17)
        Me.cbdrgranul.TabIndex = 34
        Me.cbdrgranul.Text = "Granularity"
        Me.cbdrgranul.UseVisualStyleBackColor = True
        '
        'cbdrwarty
        '
        Me.cbdrwarty.AutoSize = True
        Me.cbdrwarty.Location = New System.Drawing.Point(302, 48)
        Me.cbdrwarty.Name = "cbdrwarty"
        Me.cbdrwarty.Size = New System.Drawing.Size(102, 17)
        Me.cbdrwarty.TabIndex = 32
        Me.cbdrwarty.Text = "Warty nodularity"
        Me.cbdrwarty.UseVisualStyleBackColor = True
        '
        'cbdranalpa
        '
        Me.cbdranalpa.AutoSize = True
        Me.cbdranalpa.Location = New System.Drawing.Point(13, 48)
        Me.cbdranalpa.Name = "cbdranalpa"
        Me.cbdranalpa.Size = New System.Drawing.Size(80, 17)
        Me.cbdranalpa.TabIndex = 30
        Me.cbdranalpa.Text = "Anal papilla"
        Me.cbdranalpa.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox10)
        Me.GroupBox1.Controls.Add(Me.cbsppainra)
        Me.GroupBox1.Controls.Add(Me.cbsppainbo)
        Me.GroupBox1.Controls.Add(Me.cbsplprep)
        Me.GroupBox1.Controls.Add(Me.cbspbleedi)
        Me.GroupBox1.Controls.Add(Me.cbspitchin)
        Me.GroupBox1.Controls.Add(Me.cbspirrita)
        Me.GroupBox1.Controls.Add(Me.cbsppaind)
        Me.GroupBox1.Controls.Add(Me.rbspna)
        Me.GroupBox1.Controls.Add(Me.rbspno)
        Me.GroupBox1.Controls.Add(Me.rbspyes)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 216)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(643, 167)
        Me.GroupBox1.TabIndex = 164
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "2. Anal symptoms present"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.txtspother)
        Me.GroupBox10.Location = New System.Drawing.Point(13, 94)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(624, 63)
        Me.GroupBox10.TabIndex = 24
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Other"
        '
        'txtspother
        '
        Me.txtspother.Location = New System.Drawing.Point(6, 19)
        Me.txtspother.Name = "txtspother"
        Me.txtspother.Size = New System.Drawing.Size(610, 33)
        Me.txtspother.TabIndex = 25
        Me.txtspother.Text = ""
        '
        'cbsppainra
        '
        Me.cbsppainra.AutoSize = True
        Me.cbsppainra.Location = New System.Drawing.Point(295, 71)
        Me.cbsppainra.Name = "cbsppainra"
        Me.cbsppainra.Size = New System.Drawing.Size(168, 17)
        Me.cbsppainra.TabIndex = 223
        Me.cbsppainra.Text = "Pain during receptive anal sex"
        Me.cbsppainra.UseVisualStyleBackColor = True
        '
        'cbsppainbo
        '
        Me.cbsppainbo.AutoSize = True
        Me.cbsppainbo.Location = New System.Drawing.Point(405, 48)
        Me.cbsppainbo.Name = "cbsppainbo"
        Me.cbsppainbo.Size = New System.Drawing.Size(162, 17)
        Me.cbsppainbo.TabIndex = 20
        Me.cbsppainbo.Text = "Pain during bowel movement"
        Me.cbsppainbo.UseVisualStyleBackColor = True
        '
        'cbsplprep
        '
        Me.cbsplprep.AutoSize = True
        Me.cbsplprep.Location = New System.Drawing.Point(152, 48)
        Me.cbsplprep.Name = "cbsplprep"
        Me.cbsplprep.Size = New System.Drawing.Size(94, 17)
        Me.cbsplprep.TabIndex = 18
        Me.cbsplprep.Text = "Lump reported"
        Me.cbsplprep.UseVisualStyleBackColor = True
        '
        'cbspbleedi
        '
        Me.cbspbleedi.AutoSize = True
        Me.cbspbleedi.Location = New System.Drawing.Point(152, 71)
        Me.cbspbleedi.Name = "cbspbleedi"
        Me.cbspbleedi.Size = New System.Drawing.Size(67, 17)
        Me.cbspbleedi.TabIndex = 22
        Me.cbspbleedi.Text = "Bleeding"
        Me.cbspbleedi.UseVisualStyleBackColor = True
        '
        'cbspitchin
        '
        Me.cbspitchin.AutoSize = True
        Me.cbspitchin.Location = New System.Drawing.Point(13, 71)
        Me.cbspitchin.Name = "cbspitchin"
        Me.cbspitchin.Size = New System.Drawing.Size(58, 17)
        Me.cbspitchin.TabIndex = 21
        Me.cbspitchin.Text = "Itching"
        Me.cbspitchin.UseVisualStyleBackColor = True
        '
        'cbspirrita
        '
        Me.cbspirrita.AutoSize = True
        Me.cbspirrita.Location = New System.Drawing.Point(295, 48)
        Me.cbspirrita.Name = "cbspirrita"
        Me.cbspirrita.Size = New System.Drawing.Size(63, 17)
        Me.cbspirrita.TabIndex = 19
        Me.cbspirrita.Text = "Irritation"
        Me.cbspirrita.UseVisualStyleBackColor = True
        '
        'cbsppaind
        '
        Me.cbsppaind.AutoSize = True
        Me.cbsppaind.Location = New System.Drawing.Point(13, 48)
        Me.cbsppaind.Name = "cbsppaind"
        Me.cbsppaind.Size = New System.Drawing.Size(110, 17)
        Me.cbsppaind.TabIndex = 17
        Me.cbsppaind.Text = "Pain or discomfort"
        Me.cbsppaind.UseVisualStyleBackColor = True
        '
        'rbspna
        '
        Me.rbspna.AutoSize = True
        Me.rbspna.Location = New System.Drawing.Point(351, 19)
        Me.rbspna.Name = "rbspna"
        Me.rbspna.Size = New System.Drawing.Size(45, 17)
        Me.rbspna.TabIndex = 16
        Me.rbspna.TabStop = True
        Me.rbspna.Text = "N/A"
        Me.rbspna.UseVisualStyleBackColor = True
        '
        'rbspno
        '
        Me.rbspno.AutoSize = True
        Me.rbspno.Location = New System.Drawing.Point(253, 19)
        Me.rbspno.Name = "rbspno"
        Me.rbspno.Size = New System.Drawing.Size(39, 17)
        Me.rbspno.TabIndex = 15
        Me.rbspno.TabStop = True
        Me.rbspno.Text = "No"
        Me.rbspno.UseVisualStyleBackColor = True
        '
        'rbspyes
        '
        Me.rbspyes.AutoSize = True
        Me.rbspyes.Location = New System.Drawing.Point(13, 19)
        Me.rbspyes.Name = "rbspyes"
        Me.rbspyes.Size = New System.Drawing.Size(199, 17)
        Me.rbspyes.TabIndex = 14
        Me.rbspyes.TabStop = True
        Me.rbspyes.Text = "Yes   (If Yes, select symptoms below)"
        Me.rbspyes.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.rbanswna)
        Me.GroupBox27.Controls.Add(Me.GroupBox28)
        Me.GroupBox27.Controls.Add(Me.rbanswn)
        Me.GroupBox27.Controls.Add(Me.rbanswy)
        Me.GroupBox27.Location = New System.Drawing.Point(3, 88)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(643, 122)
        Me.GroupBox27.TabIndex = 163
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "1. If all three anal swabs were not collected as required during screening, were " & _
    "the swabs collected at the randomization visit?"
        '
        'rbanswna
        '
        Me.rbanswna.AutoSize = True
        Me.rbanswna.Location = New System.Drawing.Point(226, 19)
        Me.rbanswna.Name = "rbanswna"
        Me.rbanswna.Size = New System.Drawing.Size(45, 17)
        Me.rbanswna.TabIndex = 10
        Me.rbanswna.TabStop = True
        Me.rbanswna.Text = "N/A"
        Me.rbanswna.UseVisualStyleBackColor = True
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.txtansspec)
        Me.GroupBox28.Location = New System.Drawing.Point(9, 48)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(628, 64)
        Me.GroupBox28.TabIndex = 11
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "If No, specify"
        '
        'txtansspec
        '
        Me.txtansspec.Location = New System.Drawing.Point(6, 19)
        Me.txtansspec.Name = "txtansspec"
        Me.txtansspec.Size = New System.Drawing.Size(614, 33)
        Me.txtansspec.TabIndex = 12
        Me.txtansspec.Text = ""
        '
        'rbanswn
        '
        Me.rbanswn.AutoSize = True
        Me.rbanswn.Location = New System.Drawing.Point(128, 19)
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
        Me.rbanswy.Location = New System.Drawing.Point(13, 19)
        Me.rbanswy.Name = "rbanswy"
        Me.rbanswy.Size = New System.Drawing.Size(43, 17)
        Me.rbanswy.TabIndex = 8
        Me.rbanswy.TabStop = True
        Me.rbanswy.Text = "Yes"
        Me.rbanswy.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.Label11)
        Me.GroupBox30.Controls.Add(Me.ddlExaminer1)
        Me.GroupBox30.Controls.Add(Me.lblVisitNumber)
        Me.GroupBox30.Controls.Add(Me.txtVisitNumber)
        Me.GroupBox30.Controls.Add(Me.mtxtdate)
        Me.GroupBox30.Controls.Add(Me.Label5)
        Me.GroupBox30.Controls.Add(Me.txtstudyid)
        Me.GroupBox30.Controls.Add(Me.Label4)
        Me.GroupBox30.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(643, 79)
        Me.GroupBox30.TabIndex = 162
        Me.GroupBox30.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 59
        Me.Label11.Text = "Examiner:"
        '
        'ddlExaminer1
        '
        Me.ddlExaminer1.FormattingEnabled = True
        Me.ddlExaminer1.ItemHeight = 13
        Me.ddlExaminer1.Location = New System.Drawing.Point(65, 49)
        Me.ddlExaminer1.Name = "ddlExaminer1"
        Me.ddlExaminer1.Size = New System.Drawing.Size(150, 21)
        Me.ddlExaminer1.TabIndex = 58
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
        'frmASFORM1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(679, 731)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancelTop)
        Me.Controls.Add(Me.btnOKTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmASFORM1"
        Me.Text = "HRA: Randomization Visit"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox63.ResumeLayout(False)
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox48.ResumeLayout(False)
        Me.GroupBox61.ResumeLayout(False)
        Me.GroupBox61.PerformLayout()
        Me.GroupBox62.ResumeLayout(False)
        Me.GroupBox59.ResumeLayout(False)
        Me.GroupBox59.PerformLayout()
        Me.GroupBox60.ResumeLayout(False)
        Me.GroupBox57.ResumeLayout(False)
        Me.GroupBox57.PerformLayout()
        Me.GroupBox58.ResumeLayout(False)
        Me.GroupBox49.ResumeLayout(False)
        Me.GroupBox49.PerformLayout()
        Me.GroupBox56.ResumeLayout(False)
        Me.GroupBox55.ResumeLayout(False)
        Me.GroupBox54.ResumeLayout(False)
        Me.GroupBox52.ResumeLayout(False)
        Me.GroupBox52.PerformLayout()
        Me.GroupBox53.ResumeLayout(False)
        Me.GroupBox50.ResumeLayout(False)
        Me.GroupBox50.PerformLayout()
        Me.GroupBox51.ResumeLayout(False)
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox44.PerformLayout()
        Me.GroupBox45.ResumeLayout(False)
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox46.ResumeLayout(False)
        Me.GroupBox46.PerformLayout()
        Me.GroupBox47.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBox39.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox42.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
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
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
