Partial Class frmASFORMIVTFTA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmASFORMIVTFTA))
        Me.btnCancelTop = New System.Windows.Forms.Button()
        Me.btnOKTop = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox69 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.exmnr1 = New System.Windows.Forms.ComboBox()
        Me.rbVisitC = New System.Windows.Forms.RadioButton()
        Me.rbVisitB = New System.Windows.Forms.RadioButton()
        Me.rbVisitA = New System.Windows.Forms.RadioButton()
        Me.lblVisitNumber = New System.Windows.Forms.Label()
        Me.txtVisitNumber = New System.Windows.Forms.TextBox()
        Me.mtxtdate = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtstudyid = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox66 = New System.Windows.Forms.GroupBox()
        Me.btnManagementPlan = New System.Windows.Forms.Button()
        Me.GroupBox50 = New System.Windows.Forms.GroupBox()
        Me.GroupBox65 = New System.Windows.Forms.GroupBox()
        Me.rbttsdsm = New System.Windows.Forms.RadioButton()
        Me.rbttsdsr = New System.Windows.Forms.RadioButton()
        Me.rbttsdss = New System.Windows.Forms.RadioButton()
        Me.GroupBox64 = New System.Windows.Forms.GroupBox()
        Me.rbttsacip = New System.Windows.Forms.RadioButton()
        Me.rbttsacp = New System.Windows.Forms.RadioButton()
        Me.rbttsaci = New System.Windows.Forms.RadioButton()
        Me.GroupBox63 = New System.Windows.Forms.GroupBox()
        Me.mtxtttsasd = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox62 = New System.Windows.Forms.GroupBox()
        Me.rbttsadim5 = New System.Windows.Forms.RadioButton()
        Me.rbttsad5fu = New System.Windows.Forms.RadioButton()
        Me.GroupBox61 = New System.Windows.Forms.GroupBox()
        Me.rbttsasnn = New System.Windows.Forms.RadioButton()
        Me.rbttsasn16 = New System.Windows.Forms.RadioButton()
        Me.rbttsasyp = New System.Windows.Forms.RadioButton()
        Me.rbttsasyd = New System.Windows.Forms.RadioButton()
        Me.GroupBox60 = New System.Windows.Forms.GroupBox()
        Me.rbttslrttw = New System.Windows.Forms.RadioButton()
        Me.rbttslrttn = New System.Windows.Forms.RadioButton()
        Me.rbttslrtti = New System.Windows.Forms.RadioButton()
        Me.rbttslrttr = New System.Windows.Forms.RadioButton()
        Me.GroupBox59 = New System.Windows.Forms.GroupBox()
        Me.rbttspuman = New System.Windows.Forms.RadioButton()
        Me.rbttspumay = New System.Windows.Forms.RadioButton()
        Me.GroupBox58 = New System.Windows.Forms.GroupBox()
        Me.rbttspbmtn = New System.Windows.Forms.RadioButton()
        Me.rbttspbmty = New System.Windows.Forms.RadioButton()
        Me.GroupBox57 = New System.Windows.Forms.GroupBox()
        Me.rbttscapn = New System.Windows.Forms.RadioButton()
        Me.rbttscapy = New System.Windows.Forms.RadioButton()
        Me.GroupBox56 = New System.Windows.Forms.GroupBox()
        Me.rbttscain = New System.Windows.Forms.RadioButton()
        Me.rbttscaiy = New System.Windows.Forms.RadioButton()
        Me.GroupBox55 = New System.Windows.Forms.GroupBox()
        Me.GroupBox72 = New System.Windows.Forms.GroupBox()
        Me.txtttsdmoy = New System.Windows.Forms.RichTextBox()
        Me.rbttsdmon = New System.Windows.Forms.RadioButton()
        Me.rbttsdmoy = New System.Windows.Forms.RadioButton()
        Me.GroupBox54 = New System.Windows.Forms.GroupBox()
        Me.mtxtttsed8w = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox53 = New System.Windows.Forms.GroupBox()
        Me.mtxtttssd8w = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox52 = New System.Windows.Forms.GroupBox()
        Me.rbttsds8wm = New System.Windows.Forms.RadioButton()
        Me.rbttsds8wr = New System.Windows.Forms.RadioButton()
        Me.rbttsds8ws = New System.Windows.Forms.RadioButton()
        Me.GroupBox51 = New System.Windows.Forms.GroupBox()
        Me.rbttsim5 = New System.Windows.Forms.RadioButton()
        Me.rbtts5fu = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ddlPregTestType = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ddlPregPerfBy = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.mtxtpregtmperf = New System.Windows.Forms.DateTimePicker()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox34 = New System.Windows.Forms.GroupBox()
        Me.rbpregri = New System.Windows.Forms.RadioButton()
        Me.rbpregrp = New System.Windows.Forms.RadioButton()
        Me.rbpregrn = New System.Windows.Forms.RadioButton()
        Me.rbpregna = New System.Windows.Forms.RadioButton()
        Me.rbpregy = New System.Windows.Forms.RadioButton()
        Me.rbpregn = New System.Windows.Forms.RadioButton()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.rbwttc16 = New System.Windows.Forms.RadioButton()
        Me.rbwttc8 = New System.Windows.Forms.RadioButton()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.rbcondn = New System.Windows.Forms.RadioButton()
        Me.rbcondy = New System.Windows.Forms.RadioButton()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.txtpiwhy = New System.Windows.Forms.RichTextBox()
        Me.rbpin = New System.Windows.Forms.RadioButton()
        Me.rbpiy = New System.Windows.Forms.RadioButton()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.rbcsnhsiln = New System.Windows.Forms.RadioButton()
        Me.rbcsnhsily = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.rbcsshsiln = New System.Windows.Forms.RadioButton()
        Me.rbcsshsily = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.rbcsbpna = New System.Windows.Forms.RadioButton()
        Me.rbcsbpn = New System.Windows.Forms.RadioButton()
        Me.rbcsbpy = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbcsscn = New System.Windows.Forms.RadioButton()
        Me.rbcsscy = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.rbcsstn = New System.Windows.Forms.RadioButton()
        Me.rbcssty = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.GroupBox70 = New System.Windows.Forms.GroupBox()
        Me.GroupBox71 = New System.Windows.Forms.GroupBox()
        Me.cbosffistn = New System.Windows.Forms.RadioButton()
        Me.cbosffisty = New System.Windows.Forms.RadioButton()
        Me.txtosffist = New System.Windows.Forms.RichTextBox()
        Me.cbosffistp = New System.Windows.Forms.RadioButton()
        Me.cbosffisti = New System.Windows.Forms.RadioButton()
        Me.cbosffist = New System.Windows.Forms.CheckBox()
        Me.GroupBox44 = New System.Windows.Forms.GroupBox()
        Me.GroupBox45 = New System.Windows.Forms.GroupBox()
        Me.cbosfotn = New System.Windows.Forms.RadioButton()
        Me.cbosfoty = New System.Windows.Forms.RadioButton()
        Me.txtosfot = New System.Windows.Forms.RichTextBox()
        Me.cbosfotp = New System.Windows.Forms.RadioButton()
        Me.cbosfoti = New System.Windows.Forms.RadioButton()
        Me.cbosfot = New System.Windows.Forms.CheckBox()
        Me.GroupBox46 = New System.Windows.Forms.GroupBox()
        Me.GroupBox47 = New System.Windows.Forms.GroupBox()
        Me.cbosfuln = New System.Windows.Forms.RadioButton()
        Me.cbosfuly = New System.Windows.Forms.RadioButton()
        Me.txtosful = New System.Windows.Forms.RichTextBox()
        Me.cbosfulp = New System.Windows.Forms.RadioButton()
        Me.cbosfuli = New System.Windows.Forms.RadioButton()
        Me.cbosful = New System.Windows.Forms.CheckBox()
        Me.GroupBox48 = New System.Windows.Forms.GroupBox()
        Me.GroupBox49 = New System.Windows.Forms.GroupBox()
        Me.cbosftenn = New System.Windows.Forms.RadioButton()
        Me.cbosfteny = New System.Windows.Forms.RadioButton()
        Me.txtosften = New System.Windows.Forms.RichTextBox()
        Me.cbosftenp = New System.Windows.Forms.RadioButton()
        Me.cbosfteni = New System.Windows.Forms.RadioButton()
        Me.cbosften = New System.Windows.Forms.CheckBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.GroupBox43 = New System.Windows.Forms.GroupBox()
        Me.cbosfexn = New System.Windows.Forms.RadioButton()
        Me.cbosfexy = New System.Windows.Forms.RadioButton()
        Me.txtosfex = New System.Windows.Forms.RichTextBox()
        Me.cbosfexp = New System.Windows.Forms.RadioButton()
        Me.cbosfexi = New System.Windows.Forms.RadioButton()
        Me.cbosfex = New System.Windows.Forms.CheckBox()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.GroupBox42 = New System.Windows.Forms.GroupBox()
        Me.cbosfhsn = New System.Windows.Forms.RadioButton()
        Me.cbosfhsy = New System.Windows.Forms.RadioButton()
        Me.txtosfhs = New System.Windows.Forms.RichTextBox()
        Me.cbosfhsp = New System.Windows.Forms.RadioButton()
        Me.cbosfhsi = New System.Windows.Forms.RadioButton()
        Me.cbosfhs = New System.Windows.Forms.CheckBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.GroupBox41 = New System.Windows.Forms.GroupBox()
        Me.cbosfscn = New System.Windows.Forms.RadioButton()
        Me.cbosfscy = New System.Windows.Forms.RadioButton()
        Me.txtosfsc = New System.Windows.Forms.RichTextBox()
        Me.cbosfscp = New System.Windows.Forms.RadioButton()
        Me.cbosfsci = New System.Windows.Forms.RadioButton()
        Me.cbosfsc = New System.Windows.Forms.CheckBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.cbosffin = New System.Windows.Forms.RadioButton()
        Me.cbosffiy = New System.Windows.Forms.RadioButton()
        Me.txtosffi = New System.Windows.Forms.RichTextBox()
        Me.cbosffip = New System.Windows.Forms.RadioButton()
        Me.cbosffii = New System.Windows.Forms.RadioButton()
        Me.cbosffi = New System.Windows.Forms.CheckBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.GroupBox39 = New System.Windows.Forms.GroupBox()
        Me.cbosfhn = New System.Windows.Forms.RadioButton()
        Me.cbosfhy = New System.Windows.Forms.RadioButton()
        Me.txtosfh = New System.Windows.Forms.RichTextBox()
        Me.cbosfhp = New System.Windows.Forms.RadioButton()
        Me.cbosfhi = New System.Windows.Forms.RadioButton()
        Me.cbosfh = New System.Windows.Forms.CheckBox()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.cbosfinfn = New System.Windows.Forms.RadioButton()
        Me.cbosfinfy = New System.Windows.Forms.RadioButton()
        Me.txtosfinf = New System.Windows.Forms.RichTextBox()
        Me.cbosfinfp = New System.Windows.Forms.RadioButton()
        Me.cbosfinfi = New System.Windows.Forms.RadioButton()
        Me.cbosfinf = New System.Windows.Forms.CheckBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.cbosfinn = New System.Windows.Forms.RadioButton()
        Me.cbosfiny = New System.Windows.Forms.RadioButton()
        Me.txtosfin = New System.Windows.Forms.RichTextBox()
        Me.cbosfinp = New System.Windows.Forms.RadioButton()
        Me.cbosfini = New System.Windows.Forms.RadioButton()
        Me.cbosfin = New System.Windows.Forms.CheckBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.cbosfbln = New System.Windows.Forms.RadioButton()
        Me.cbosfbly = New System.Windows.Forms.RadioButton()
        Me.txtosfbl = New System.Windows.Forms.RichTextBox()
        Me.cbosfblp = New System.Windows.Forms.RadioButton()
        Me.cbosfbli = New System.Windows.Forms.RadioButton()
        Me.cbosfbl = New System.Windows.Forms.CheckBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.cbosfern = New System.Windows.Forms.RadioButton()
        Me.cbosfery = New System.Windows.Forms.RadioButton()
        Me.txtosfer = New System.Windows.Forms.RichTextBox()
        Me.cbosferp = New System.Windows.Forms.RadioButton()
        Me.cbosferi = New System.Windows.Forms.RadioButton()
        Me.cbosfer = New System.Windows.Forms.CheckBox()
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
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.btnLesions = New System.Windows.Forms.Button()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.rbhrapn = New System.Windows.Forms.RadioButton()
        Me.rbhrapy = New System.Windows.Forms.RadioButton()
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
        Me.GroupBox69.SuspendLayout()
        Me.GroupBox66.SuspendLayout()
        Me.GroupBox50.SuspendLayout()
        Me.GroupBox65.SuspendLayout()
        Me.GroupBox64.SuspendLayout()
        Me.GroupBox63.SuspendLayout()
        Me.GroupBox62.SuspendLayout()
        Me.GroupBox61.SuspendLayout()
        Me.GroupBox60.SuspendLayout()
        Me.GroupBox59.SuspendLayout()
        Me.GroupBox58.SuspendLayout()
        Me.GroupBox57.SuspendLayout()
        Me.GroupBox56.SuspendLayout()
        Me.GroupBox55.SuspendLayout()
        Me.GroupBox72.SuspendLayout()
        Me.GroupBox54.SuspendLayout()
        Me.GroupBox53.SuspendLayout()
        Me.GroupBox52.SuspendLayout()
        Me.GroupBox51.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox34.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox70.SuspendLayout()
        Me.GroupBox71.SuspendLayout()
        Me.GroupBox44.SuspendLayout()
        Me.GroupBox45.SuspendLayout()
        Me.GroupBox46.SuspendLayout()
        Me.GroupBox47.SuspendLayout()
        Me.GroupBox48.SuspendLayout()
        Me.GroupBox49.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox43.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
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
        '
        'btnCancelTop
        '
        Me.btnCancelTop.Location = New System.Drawing.Point(16, 12)
        Me.btnCancelTop.Name = "btnCancelTop"
        Me.btnCancelTop.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelTop.TabIndex = 103
        Me.btnCancelTop.Text = "Cancel"
        Me.btnCancelTop.UseVisualStyleBackColor = True
        '
        'btnOKTop
        '
        Me.btnOKTop.Location = New System.Drawing.Point(582, 12)
        Me.btnOKTop.Name = "btnOKTop"
        Me.btnOKTop.Size = New System.Drawing.Size(75, 23)
        Me.btnOKTop.TabIndex = 102
        Me.btnOKTop.Text = "OK"
        Me.btnOKTop.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.GroupBox69)
        Me.Panel1.Controls.Add(Me.GroupBox66)
        Me.Panel1.Controls.Add(Me.GroupBox50)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox32)
        Me.Panel1.Controls.Add(Me.GroupBox31)
        Me.Panel1.Controls.Add(Me.GroupBox29)
        Me.Panel1.Controls.Add(Me.GroupBox28)
        Me.Panel1.Controls.Add(Me.GroupBox18)
        Me.Panel1.Controls.Add(Me.GroupBox16)
        Me.Panel1.Controls.Add(Me.GroupBox15)
        Me.Panel1.Controls.Add(Me.GroupBox14)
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
        '
        'GroupBox69
        '
        Me.GroupBox69.Controls.Add(Me.Label24)
        Me.GroupBox69.Controls.Add(Me.exmnr1)
        Me.GroupBox69.Controls.Add(Me.rbVisitC)
        Me.GroupBox69.Controls.Add(Me.rbVisitB)
        Me.GroupBox69.Controls.Add(Me.rbVisitA)
        Me.GroupBox69.Controls.Add(Me.lblVisitNumber)
        Me.GroupBox69.Controls.Add(Me.txtVisitNumber)
        Me.GroupBox69.Controls.Add(Me.mtxtdate)
        Me.GroupBox69.Controls.Add(Me.Label21)
        Me.GroupBox69.Controls.Add(Me.txtstudyid)
        Me.GroupBox69.Controls.Add(Me.Label22)
        Me.GroupBox69.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox69.Name = "GroupBox69"
        Me.GroupBox69.Size = New System.Drawing.Size(643, 77)
        Me.GroupBox69.TabIndex = 265
        Me.GroupBox69.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 52)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 13)
        Me.Label24.TabIndex = 68
        Me.Label24.Text = "Examiner:"
        '
        'exmnr1
        '
        Me.exmnr1.FormattingEnabled = True
        Me.exmnr1.Location = New System.Drawing.Point(65, 49)
        Me.exmnr1.Name = "exmnr1"
        Me.exmnr1.Size = New System.Drawing.Size(150, 21)
        Me.exmnr1.TabIndex = 67
        '
        'rbVisitC
        '
        Me.rbVisitC.AutoSize = True
        Me.rbVisitC.Location = New System.Drawing.Point(606, 36)
        Me.rbVisitC.Name = "rbVisitC"
        Me.rbVisitC.Size = New System.Drawing.Size(32, 17)
        Me.rbVisitC.TabIndex = 7
        Me.rbVisitC.TabStop = True
        Me.rbVisitC.Text = "C"
        Me.rbVisitC.UseVisualStyleBackColor = True
        '
        'rbVisitB
        '
        Me.rbVisitB.AutoSize = True
        Me.rbVisitB.Location = New System.Drawing.Point(567, 36)
        Me.rbVisitB.Name = "rbVisitB"
        Me.rbVisitB.Size = New System.Drawing.Size(32, 17)
        Me.rbVisitB.TabIndex = 6
        Me.rbVisitB.TabStop = True
        Me.rbVisitB.Text = "B"
        Me.rbVisitB.UseVisualStyleBackColor = True
        '
        'rbVisitA
        '
        Me.rbVisitA.AutoSize = True
        Me.rbVisitA.Location = New System.Drawing.Point(527, 36)
        Me.rbVisitA.Name = "rbVisitA"
        Me.rbVisitA.Size = New System.Drawing.Size(32, 17)
        Me.rbVisitA.TabIndex = 5
        Me.rbVisitA.TabStop = True
        Me.rbVisitA.Text = "A"
        Me.rbVisitA.UseVisualStyleBackColor = True
        '
        'lblVisitNumber
        '
        Me.lblVisitNumber.AutoSize = True
        Me.lblVisitNumber.Location = New System.Drawing.Point(482, 13)
        Me.lblVisitNumber.Name = "lblVisitNumber"
        Me.lblVisitNumber.Size = New System.Drawing.Size(39, 13)
        Me.lblVisitNumber.TabIndex = 66
        Me.lblVisitNumber.Text = "Visit #:"
        '
        'txtVisitNumber
        '
        Me.txtVisitNumber.Location = New System.Drawing.Point(527, 10)
        Me.txtVisitNumber.Name = "txtVisitNumber"
        Me.txtVisitNumber.Size = New System.Drawing.Size(108, 20)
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
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 26)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(51, 13)
        Me.Label21.TabIndex = 43
        Me.Label21.Text = "Study ID:"
        '
        'txtstudyid
        '
        Me.txtstudyid.Location = New System.Drawing.Point(65, 23)
        Me.txtstudyid.Name = "txtstudyid"
        Me.txtstudyid.Size = New System.Drawing.Size(150, 20)
        Me.txtstudyid.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(223, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(33, 13)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "Date:"
        '
        'GroupBox66
        '
        Me.GroupBox66.Controls.Add(Me.btnManagementPlan)
        Me.GroupBox66.Location = New System.Drawing.Point(4, 3624)
        Me.GroupBox66.Name = "GroupBox66"
        Me.GroupBox66.Size = New System.Drawing.Size(641, 50)
        Me.GroupBox66.TabIndex = 282
        Me.GroupBox66.TabStop = False
        Me.GroupBox66.Text = "16. Indicate the management plan based on this visit"
        '
        'btnManagementPlan
        '
        Me.btnManagementPlan.Location = New System.Drawing.Point(8, 19)
        Me.btnManagementPlan.Name = "btnManagementPlan"
        Me.btnManagementPlan.Size = New System.Drawing.Size(622, 23)
        Me.btnManagementPlan.TabIndex = 2
        Me.btnManagementPlan.Text = "Lesions / Cytology / Management Plan"
        Me.btnManagementPlan.UseVisualStyleBackColor = True
        '
        'GroupBox50
        '
        Me.GroupBox50.Controls.Add(Me.GroupBox65)
        Me.GroupBox50.Controls.Add(Me.GroupBox64)
        Me.GroupBox50.Controls.Add(Me.GroupBox63)
        Me.GroupBox50.Controls.Add(Me.GroupBox62)
        Me.GroupBox50.Controls.Add(Me.GroupBox61)
        Me.GroupBox50.Controls.Add(Me.GroupBox60)
        Me.GroupBox50.Controls.Add(Me.GroupBox59)
        Me.GroupBox50.Controls.Add(Me.GroupBox58)
        Me.GroupBox50.Controls.Add(Me.GroupBox57)
        Me.GroupBox50.Controls.Add(Me.GroupBox56)
        Me.GroupBox50.Controls.Add(Me.GroupBox55)
        Me.GroupBox50.Controls.Add(Me.GroupBox54)
        Me.GroupBox50.Controls.Add(Me.GroupBox53)
        Me.GroupBox50.Controls.Add(Me.GroupBox52)
        Me.GroupBox50.Controls.Add(Me.GroupBox51)
        Me.GroupBox50.Location = New System.Drawing.Point(4, 2708)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Size = New System.Drawing.Size(641, 910)
        Me.GroupBox50.TabIndex = 281
        Me.GroupBox50.TabStop = False
        Me.GroupBox50.Text = "15. Topical Treatment Summary"
        '
        'GroupBox65
        '
        Me.GroupBox65.Controls.Add(Me.rbttsdsm)
        Me.GroupBox65.Controls.Add(Me.rbttsdsr)
        Me.GroupBox65.Controls.Add(Me.rbttsdss)
        Me.GroupBox65.Location = New System.Drawing.Point(6, 855)
        Me.GroupBox65.Name = "GroupBox65"
        Me.GroupBox65.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox65.TabIndex = 260
        Me.GroupBox65.TabStop = False
        Me.GroupBox65.Text = "Dosing Schedule Assigned"
        '
        'rbttsdsm
        '
        Me.rbttsdsm.AutoSize = True
        Me.rbttsdsm.Location = New System.Drawing.Point(246, 18)
        Me.rbttsdsm.Name = "rbttsdsm"
        Me.rbttsdsm.Size = New System.Drawing.Size(88, 17)
        Me.rbttsdsm.TabIndex = 263
        Me.rbttsdsm.TabStop = True
        Me.rbttsdsm.Text = "Minimal Dose"
        Me.rbttsdsm.UseVisualStyleBackColor = True
        '
        'rbttsdsr
        '
        Me.rbttsdsr.AutoSize = True
        Me.rbttsdsr.Location = New System.Drawing.Point(121, 18)
        Me.rbttsdsr.Name = "rbttsdsr"
        Me.rbttsdsr.Size = New System.Drawing.Size(97, 17)
        Me.rbttsdsr.TabIndex = 262
        Me.rbttsdsr.TabStop = True
        Me.rbttsdsr.Text = "Reduced Dose"
        Me.rbttsdsr.UseVisualStyleBackColor = True
        '
        'rbttsdss
        '
        Me.rbttsdss.AutoSize = True
        Me.rbttsdss.Location = New System.Drawing.Point(6, 18)
        Me.rbttsdss.Name = "rbttsdss"
        Me.rbttsdss.Size = New System.Drawing.Size(96, 17)
        Me.rbttsdss.TabIndex = 261
        Me.rbttsdss.TabStop = True
        Me.rbttsdss.Text = "Standard Dose"
        Me.rbttsdss.UseVisualStyleBackColor = True
        '
        'GroupBox64
        '
        Me.GroupBox64.Controls.Add(Me.rbttsacip)
        Me.GroupBox64.Controls.Add(Me.rbttsacp)
        Me.GroupBox64.Controls.Add(Me.rbttsaci)
        Me.GroupBox64.Location = New System.Drawing.Point(6, 799)
        Me.GroupBox64.Name = "GroupBox64"
        Me.GroupBox64.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox64.TabIndex = 256
        Me.GroupBox64.TabStop = False
        Me.GroupBox64.Text = "Areas patient instructed to apply cream"
        '
        'rbttsacip
        '
        Me.rbttsacip.AutoSize = True
        Me.rbttsacip.Location = New System.Drawing.Point(246, 18)
        Me.rbttsacip.Name = "rbttsacip"
        Me.rbttsacip.Size = New System.Drawing.Size(136, 17)
        Me.rbttsacip.TabIndex = 259
        Me.rbttsacip.TabStop = True
        Me.rbttsacip.Text = "Intra-anal AND Parianal"
        Me.rbttsacip.UseVisualStyleBackColor = True
        '
        'rbttsacp
        '
        Me.rbttsacp.AutoSize = True
        Me.rbttsacp.Location = New System.Drawing.Point(121, 18)
        Me.rbttsacp.Name = "rbttsacp"
        Me.rbttsacp.Size = New System.Drawing.Size(63, 17)
        Me.rbttsacp.TabIndex = 258
        Me.rbttsacp.TabStop = True
        Me.rbttsacp.Text = "Perianal"
        Me.rbttsacp.UseVisualStyleBackColor = True
        '
        'rbttsaci
        '
        Me.rbttsaci.AutoSize = True
        Me.rbttsaci.Location = New System.Drawing.Point(6, 18)
        Me.rbttsaci.Name = "rbttsaci"
        Me.rbttsaci.Size = New System.Drawing.Size(69, 17)
        Me.rbttsaci.TabIndex = 257
        Me.rbttsaci.TabStop = True
        Me.rbttsaci.Text = "Intra-anal"
        Me.rbttsaci.UseVisualStyleBackColor = True
        '
        'GroupBox63
        '
        Me.GroupBox63.Controls.Add(Me.mtxtttsasd)
        Me.GroupBox63.Location = New System.Drawing.Point(6, 743)
        Me.GroupBox63.Name = "GroupBox63"
        Me.GroupBox63.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox63.TabIndex = 254
        Me.GroupBox63.TabStop = False
        Me.GroupBox63.Text = "Agent start date"
        '
        'mtxtttsasd
        '
        Me.mtxtttsasd.Checked = False
        Me.mtxtttsasd.CustomFormat = "M/d/yyyy"
        Me.mtxtttsasd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mtxtttsasd.Location = New System.Drawing.Point(6, 21)
        Me.mtxtttsasd.Name = "mtxtttsasd"
        Me.mtxtttsasd.Size = New System.Drawing.Size(110, 20)
        Me.mtxtttsasd.TabIndex = 255
        '
        'GroupBox62
        '
        Me.GroupBox62.Controls.Add(Me.rbttsadim5)
        Me.GroupBox62.Controls.Add(Me.rbttsad5fu)
        Me.GroupBox62.Location = New System.Drawing.Point(6, 688)
        Me.GroupBox62.Name = "GroupBox62"
        Me.GroupBox62.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox62.TabIndex = 251
        Me.GroupBox62.TabStop = False
        Me.GroupBox62.Text = "Agent dispensed"
        '
        'rbttsadim5
        '
        Me.rbttsadim5.AutoSize = True
        Me.rbttsadim5.Location = New System.Drawing.Point(122, 19)
        Me.rbttsadim5.Name = "rbttsadim5"
        Me.rbttsadim5.Size = New System.Drawing.Size(89, 17)
        Me.rbttsadim5.TabIndex = 253
        Me.rbttsadim5.TabStop = True
        Me.rbttsadim5.Text = "Imiquimod 5%"
        Me.rbttsadim5.UseVisualStyleBackColor = True
        '
        'rbttsad5fu
        '
        Me.rbttsad5fu.AutoSize = True
        Me.rbttsad5fu.Location = New System.Drawing.Point(6, 19)
        Me.rbttsad5fu.Name = "rbttsad5fu"
        Me.rbttsad5fu.Size = New System.Drawing.Size(45, 17)
        Me.rbttsad5fu.TabIndex = 252
        Me.rbttsad5fu.TabStop = True
        Me.rbttsad5fu.Text = "5FU"
        Me.rbttsad5fu.UseVisualStyleBackColor = True
        '
        'GroupBox61
        '
        Me.GroupBox61.Controls.Add(Me.rbttsasnn)
        Me.GroupBox61.Controls.Add(Me.rbttsasn16)
        Me.GroupBox61.Controls.Add(Me.rbttsasyp)
        Me.GroupBox61.Controls.Add(Me.rbttsasyd)
        Me.GroupBox61.Location = New System.Drawing.Point(6, 633)
        Me.GroupBox61.Name = "GroupBox61"
        Me.GroupBox61.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox61.TabIndex = 246
        Me.GroupBox61.TabStop = False
        Me.GroupBox61.Text = "Was agent dispensed to the participant at the site or a prescription given to the " & _
    "participant for 8 more weeks of therapy?"
        '
        'rbttsasnn
        '
        Me.rbttsasnn.AutoSize = True
        Me.rbttsasnn.Location = New System.Drawing.Point(463, 19)
        Me.rbttsasnn.Name = "rbttsasnn"
        Me.rbttsasnn.Size = New System.Drawing.Size(146, 17)
        Me.rbttsasnn.TabIndex = 250
        Me.rbttsasnn.TabStop = True
        Me.rbttsasnn.Text = "No   (no further treatment)"
        Me.rbttsasnn.UseVisualStyleBackColor = True
        '
        'rbttsasn16
        '
        Me.rbttsasn16.AutoSize = True
        Me.rbttsasn16.Location = New System.Drawing.Point(329, 19)
        Me.rbttsasn16.Name = "rbttsasn16"
        Me.rbttsasn16.Size = New System.Drawing.Size(118, 17)
        Me.rbttsasn16.TabIndex = 249
        Me.rbttsasn16.TabStop = True
        Me.rbttsasn16.Text = "No   (16 week f/up)"
        Me.rbttsasn16.UseVisualStyleBackColor = True
        '
        'rbttsasyp
        '
        Me.rbttsasyp.AutoSize = True
        Me.rbttsasyp.Location = New System.Drawing.Point(121, 19)
        Me.rbttsasyp.Name = "rbttsasyp"
        Me.rbttsasyp.Size = New System.Drawing.Size(203, 17)
        Me.rbttsasyp.TabIndex = 248
        Me.rbttsasyp.TabStop = True
        Me.rbttsasyp.Text = "Yes, prescription given   (attach copy)"
        Me.rbttsasyp.UseVisualStyleBackColor = True
        '
        'rbttsasyd
        '
        Me.rbttsasyd.AutoSize = True
        Me.rbttsasyd.Location = New System.Drawing.Point(6, 19)
        Me.rbttsasyd.Name = "rbttsasyd"
        Me.rbttsasyd.Size = New System.Drawing.Size(97, 17)
        Me.rbttsasyd.TabIndex = 247
        Me.rbttsasyd.TabStop = True
        Me.rbttsasyd.Text = "Yes, dispensed"
        Me.rbttsasyd.UseVisualStyleBackColor = True
        '
        'GroupBox60
        '
        Me.GroupBox60.Controls.Add(Me.rbttslrttw)
        Me.GroupBox60.Controls.Add(Me.rbttslrttn)
        Me.GroupBox60.Controls.Add(Me.rbttslrtti)
        Me.GroupBox60.Controls.Add(Me.rbttslrttr)
        Me.GroupBox60.Location = New System.Drawing.Point(6, 578)
        Me.GroupBox60.Name = "GroupBox60"
        Me.GroupBox60.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox60.TabIndex = 241
        Me.GroupBox60.TabStop = False
        Me.GroupBox60.Text = "I the lesion responding to therapy?"
        '
        'rbttslrttw
        '
        Me.rbttslrttw.AutoSize = True
        Me.rbttslrttw.Location = New System.Drawing.Point(395, 19)
        Me.rbttslrttw.Name = "rbttslrttw"
        Me.rbttslrttw.Size = New System.Drawing.Size(76, 17)
        Me.rbttslrttw.TabIndex = 245
        Me.rbttslrttw.TabStop = True
        Me.rbttslrttw.Text = "Worsening"
        Me.rbttslrttw.UseVisualStyleBackColor = True
        '
        'rbttslrttn
        '
        Me.rbttslrttn.AutoSize = True
        Me.rbttslrttn.Location = New System.Drawing.Point(246, 19)
        Me.rbttslrttn.Name = "rbttslrttn"
        Me.rbttslrttn.Size = New System.Drawing.Size(117, 17)
        Me.rbttslrttn.TabIndex = 244
        Me.rbttslrttn.TabStop = True
        Me.rbttslrttn.Text = "No Change in HSIL"
        Me.rbttslrttn.UseVisualStyleBackColor = True
        '
        'rbttslrtti
        '
        Me.rbttslrtti.AutoSize = True
        Me.rbttslrtti.Location = New System.Drawing.Point(121, 19)
        Me.rbttslrtti.Name = "rbttslrtti"
        Me.rbttslrtti.Size = New System.Drawing.Size(86, 17)
        Me.rbttslrtti.TabIndex = 243
        Me.rbttslrtti.TabStop = True
        Me.rbttslrtti.Text = "Improvement"
        Me.rbttslrtti.UseVisualStyleBackColor = True
        '
        'rbttslrttr
        '
        Me.rbttslrttr.AutoSize = True
        Me.rbttslrttr.Location = New System.Drawing.Point(6, 19)
        Me.rbttslrttr.Name = "rbttslrttr"
        Me.rbttslrttr.Size = New System.Drawing.Size(70, 17)
        Me.rbttslrttr.TabIndex = 242
        Me.rbttslrttr.TabStop = True
        Me.rbttslrttr.Text = "Resolved"
        Me.rbttslrttr.UseVisualStyleBackColor = True
        '
        'GroupBox59
        '
        Me.GroupBox59.Controls.Add(Me.rbttspuman)
        Me.GroupBox59.Controls.Add(Me.rbttspumay)
        Me.GroupBox59.Location = New System.Drawing.Point(6, 523)
        Me.GroupBox59.Name = "GroupBox59"
        Me.GroupBox59.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox59.TabIndex = 238
        Me.GroupBox59.TabStop = False
        Me.GroupBox59.Text = "Does it appear the participant has been uing the medication adaquately?"
        '
        'rbttspuman
        '
        Me.rbttspuman.AutoSize = True
        Me.rbttspuman.Location = New System.Drawing.Point(121, 19)
        Me.rbttspuman.Name = "rbttspuman"
        Me.rbttspuman.Size = New System.Drawing.Size(39, 17)
        Me.rbttspuman.TabIndex = 240
        Me.rbttspuman.TabStop = True
        Me.rbttspuman.Text = "No"
        Me.rbttspuman.UseVisualStyleBackColor = True
        '
        'rbttspumay
        '
        Me.rbttspumay.AutoSize = True
        Me.rbttspumay.Location = New System.Drawing.Point(6, 19)
        Me.rbttspumay.Name = "rbttspumay"
        Me.rbttspumay.Size = New System.Drawing.Size(43, 17)
        Me.rbttspumay.TabIndex = 239
        Me.rbttspumay.TabStop = True
        Me.rbttspumay.Text = "Yes"
        Me.rbttspumay.UseVisualStyleBackColor = True
        '
        'GroupBox58
        '
        Me.GroupBox58.Controls.Add(Me.rbttspbmtn)
        Me.GroupBox58.Controls.Add(Me.rbttspbmty)
        Me.GroupBox58.Location = New System.Drawing.Point(6, 468)
        Me.GroupBox58.Name = "GroupBox58"
        Me.GroupBox58.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox58.TabIndex = 235
        Me.GroupBox58.TabStop = False
        Me.GroupBox58.Text = "Did the participant bring in the medication tubes?"
        '
        'rbttspbmtn
        '
        Me.rbttspbmtn.AutoSize = True
        Me.rbttspbmtn.Location = New System.Drawing.Point(121, 19)
        Me.rbttspbmtn.Name = "rbttspbmtn"
        Me.rbttspbmtn.Size = New System.Drawing.Size(39, 17)
        Me.rbttspbmtn.TabIndex = 237
        Me.rbttspbmtn.TabStop = True
        Me.rbttspbmtn.Text = "No"
        Me.rbttspbmtn.UseVisualStyleBackColor = True
        '
        'rbttspbmty
        '
        Me.rbttspbmty.AutoSize = True
        Me.rbttspbmty.Location = New System.Drawing.Point(6, 19)
        Me.rbttspbmty.Name = "rbttspbmty"
        Me.rbttspbmty.Size = New System.Drawing.Size(43, 17)
        Me.rbttspbmty.TabIndex = 236
        Me.rbttspbmty.TabStop = True
        Me.rbttspbmty.Text = "Yes"
        Me.rbttspbmty.UseVisualStyleBackColor = True
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.rbttscapn)
        Me.GroupBox57.Controls.Add(Me.rbttscapy)
        Me.GroupBox57.Location = New System.Drawing.Point(6, 413)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox57.TabIndex = 231
        Me.GroupBox57.TabStop = False
        Me.GroupBox57.Text = "Was the cream applied to the perianal region?"
        '
        'rbttscapn
        '
        Me.rbttscapn.AutoSize = True
        Me.rbttscapn.Location = New System.Drawing.Point(121, 19)
        Me.rbttscapn.Name = "rbttscapn"
        Me.rbttscapn.Size = New System.Drawing.Size(39, 17)
        Me.rbttscapn.TabIndex = 234
        Me.rbttscapn.TabStop = True
        Me.rbttscapn.Text = "No"
        Me.rbttscapn.UseVisualStyleBackColor = True
        '
        'rbttscapy
        '
        Me.rbttscapy.AutoSize = True
        Me.rbttscapy.Location = New System.Drawing.Point(6, 19)
        Me.rbttscapy.Name = "rbttscapy"
        Me.rbttscapy.Size = New System.Drawing.Size(43, 17)
        Me.rbttscapy.TabIndex = 232
        Me.rbttscapy.TabStop = True
        Me.rbttscapy.Text = "Yes"
        Me.rbttscapy.UseVisualStyleBackColor = True
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.rbttscain)
        Me.GroupBox56.Controls.Add(Me.rbttscaiy)
        Me.GroupBox56.Location = New System.Drawing.Point(6, 358)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox56.TabIndex = 228
        Me.GroupBox56.TabStop = False
        Me.GroupBox56.Text = "Was the cream applied to the intra anal region?"
        '
        'rbttscain
        '
        Me.rbttscain.AutoSize = True
        Me.rbttscain.Location = New System.Drawing.Point(121, 19)
        Me.rbttscain.Name = "rbttscain"
        Me.rbttscain.Size = New System.Drawing.Size(39, 17)
        Me.rbttscain.TabIndex = 230
        Me.rbttscain.TabStop = True
        Me.rbttscain.Text = "No"
        Me.rbttscain.UseVisualStyleBackColor = True
        '
        'rbttscaiy
        '
        Me.rbttscaiy.AutoSize = True
        Me.rbttscaiy.Location = New System.Drawing.Point(6, 19)
        Me.rbttscaiy.Name = "rbttscaiy"
        Me.rbttscaiy.Size = New System.Drawing.Size(43, 17)
        Me.rbttscaiy.TabIndex = 229
        Me.rbttscaiy.TabStop = True
        Me.rbttscaiy.Text = "Yes"
        Me.rbttscaiy.UseVisualStyleBackColor = True
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.GroupBox72)
        Me.GroupBox55.Controls.Add(Me.rbttsdmon)
        Me.GroupBox55.Controls.Add(Me.rbttsdmoy)
        Me.GroupBox55.Location = New System.Drawing.Point(6, 239)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Size = New System.Drawing.Size(626, 113)
        Me.GroupBox55.TabIndex = 225
        Me.GroupBox55.TabStop = False
        Me.GroupBox55.Text = "Did a dose modification occur?"
        '
        'GroupBox72
        '
        Me.GroupBox72.Controls.Add(Me.txtttsdmoy)
        Me.GroupBox72.Location = New System.Drawing.Point(3, 43)
        Me.GroupBox72.Name = "GroupBox72"
        Me.GroupBox72.Size = New System.Drawing.Size(617, 64)
        Me.GroupBox72.TabIndex = 228
        Me.GroupBox72.TabStop = False
        Me.GroupBox72.Text = "(If Yes, describe the modification and number of missed doses)"
        '
        'txtttsdmoy
        '
        Me.txtttsdmoy.Location = New System.Drawing.Point(6, 19)
        Me.txtttsdmoy.Name = "txtttsdmoy"
        Me.txtttsdmoy.Size = New System.Drawing.Size(605, 33)
        Me.txtttsdmoy.TabIndex = 211
        Me.txtttsdmoy.Text = ""
        '
        'rbttsdmon
        '
        Me.rbttsdmon.AutoSize = True
        Me.rbttsdmon.Location = New System.Drawing.Point(121, 19)
        Me.rbttsdmon.Name = "rbttsdmon"
        Me.rbttsdmon.Size = New System.Drawing.Size(39, 17)
        Me.rbttsdmon.TabIndex = 227
        Me.rbttsdmon.TabStop = True
        Me.rbttsdmon.Text = "No"
        Me.rbttsdmon.UseVisualStyleBackColor = True
        '
        'rbttsdmoy
        '
        Me.rbttsdmoy.AutoSize = True
        Me.rbttsdmoy.Location = New System.Drawing.Point(6, 19)
        Me.rbttsdmoy.Name = "rbttsdmoy"
        Me.rbttsdmoy.Size = New System.Drawing.Size(43, 17)
        Me.rbttsdmoy.TabIndex = 226
        Me.rbttsdmoy.TabStop = True
        Me.rbttsdmoy.Text = "Yes"
        Me.rbttsdmoy.UseVisualStyleBackColor = True
        '
        'GroupBox54
        '
        Me.GroupBox54.Controls.Add(Me.mtxtttsed8w)
        Me.GroupBox54.Location = New System.Drawing.Point(6, 184)
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox54.TabIndex = 218
        Me.GroupBox54.TabStop = False
        Me.GroupBox54.Text = "Agent end date for last 8-week course"
        '
        'mtxtttsed8w
        '
        Me.mtxtttsed8w.Checked = False
        Me.mtxtttsed8w.CustomFormat = "M/d/yyyy"
        Me.mtxtttsed8w.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mtxtttsed8w.Location = New System.Drawing.Point(6, 19)
        Me.mtxtttsed8w.Name = "mtxtttsed8w"
        Me.mtxtttsed8w.Size = New System.Drawing.Size(110, 20)
        Me.mtxtttsed8w.TabIndex = 219
        '
        'GroupBox53
        '
        Me.GroupBox53.Controls.Add(Me.mtxtttssd8w)
        Me.GroupBox53.Location = New System.Drawing.Point(6, 129)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox53.TabIndex = 223
        Me.GroupBox53.TabStop = False
        Me.GroupBox53.Text = "Agent start date for last 8-week course"
        '
        'mtxtttssd8w
        '
        Me.mtxtttssd8w.Checked = False
        Me.mtxtttssd8w.CustomFormat = "M/d/yyyy"
        Me.mtxtttssd8w.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mtxtttssd8w.Location = New System.Drawing.Point(6, 19)
        Me.mtxtttssd8w.Name = "mtxtttssd8w"
        Me.mtxtttssd8w.Size = New System.Drawing.Size(110, 20)
        Me.mtxtttssd8w.TabIndex = 224
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.rbttsds8wm)
        Me.GroupBox52.Controls.Add(Me.rbttsds8wr)
        Me.GroupBox52.Controls.Add(Me.rbttsds8ws)
        Me.GroupBox52.Location = New System.Drawing.Point(6, 74)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox52.TabIndex = 219
        Me.GroupBox52.TabStop = False
        Me.GroupBox52.Text = "Dosing schedule for last 8-week course"
        '
        'rbttsds8wm
        '
        Me.rbttsds8wm.AutoSize = True
        Me.rbttsds8wm.Location = New System.Drawing.Point(246, 19)
        Me.rbttsds8wm.Name = "rbttsds8wm"
        Me.rbttsds8wm.Size = New System.Drawing.Size(88, 17)
        Me.rbttsds8wm.TabIndex = 222
        Me.rbttsds8wm.TabStop = True
        Me.rbttsds8wm.Text = "Minimal Dose"
        Me.rbttsds8wm.UseVisualStyleBackColor = True
        '
        'rbttsds8wr
        '
        Me.rbttsds8wr.AutoSize = True
        Me.rbttsds8wr.Location = New System.Drawing.Point(122, 19)
        Me.rbttsds8wr.Name = "rbttsds8wr"
        Me.rbttsds8wr.Size = New System.Drawing.Size(97, 17)
        Me.rbttsds8wr.TabIndex = 221
        Me.rbttsds8wr.TabStop = True
        Me.rbttsds8wr.Text = "Reduced Dose"
        Me.rbttsds8wr.UseVisualStyleBackColor = True
        '
        'rbttsds8ws
        '
        Me.rbttsds8ws.AutoSize = True
        Me.rbttsds8ws.Location = New System.Drawing.Point(6, 19)
        Me.rbttsds8ws.Name = "rbttsds8ws"
        Me.rbttsds8ws.Size = New System.Drawing.Size(96, 17)
        Me.rbttsds8ws.TabIndex = 220
        Me.rbttsds8ws.TabStop = True
        Me.rbttsds8ws.Text = "Standard Dose"
        Me.rbttsds8ws.UseVisualStyleBackColor = True
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.rbttsim5)
        Me.GroupBox51.Controls.Add(Me.rbtts5fu)
        Me.GroupBox51.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(626, 49)
        Me.GroupBox51.TabIndex = 216
        Me.GroupBox51.TabStop = False
        Me.GroupBox51.Text = "Agent used for last 8-week course?"
        '
        'rbttsim5
        '
        Me.rbttsim5.AutoSize = True
        Me.rbttsim5.Location = New System.Drawing.Point(122, 19)
        Me.rbttsim5.Name = "rbttsim5"
        Me.rbttsim5.Size = New System.Drawing.Size(89, 17)
        Me.rbttsim5.TabIndex = 218
        Me.rbttsim5.TabStop = True
        Me.rbttsim5.Text = "Imiquimod 5%"
        Me.rbttsim5.UseVisualStyleBackColor = True
        '
        'rbtts5fu
        '
        Me.rbtts5fu.AutoSize = True
        Me.rbtts5fu.Location = New System.Drawing.Point(6, 19)
        Me.rbtts5fu.Name = "rbtts5fu"
        Me.rbtts5fu.Size = New System.Drawing.Size(45, 17)
        Me.rbtts5fu.TabIndex = 217
        Me.rbtts5fu.TabStop = True
        Me.rbtts5fu.Text = "5FU"
        Me.rbtts5fu.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.GroupBox34)
        Me.GroupBox5.Controls.Add(Me.rbpregna)
        Me.GroupBox5.Controls.Add(Me.rbpregy)
        Me.GroupBox5.Controls.Add(Me.rbpregn)
        Me.GroupBox5.Location = New System.Drawing.Point(4, 943)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(641, 181)
        Me.GroupBox5.TabIndex = 273
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Pregnancy Test Performed"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ddlPregTestType)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.ddlPregPerfBy)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.mtxtpregtmperf)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 99)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(629, 74)
        Me.GroupBox6.TabIndex = 71
        Me.GroupBox6.TabStop = False
        '
        'ddlPregTestType
        '
        Me.ddlPregTestType.FormattingEnabled = True
        Me.ddlPregTestType.Location = New System.Drawing.Point(432, 13)
        Me.ddlPregTestType.Name = "ddlPregTestType"
        Me.ddlPregTestType.Size = New System.Drawing.Size(187, 21)
        Me.ddlPregTestType.TabIndex = 103
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(350, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "Performed By:"
        '
        'ddlPregPerfBy
        '
        Me.ddlPregPerfBy.FormattingEnabled = True
        Me.ddlPregPerfBy.Location = New System.Drawing.Point(432, 40)
        Me.ddlPregPerfBy.Name = "ddlPregPerfBy"
        Me.ddlPregPerfBy.Size = New System.Drawing.Size(187, 21)
        Me.ddlPregPerfBy.TabIndex = 94
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(365, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "Test Type: "
        '
        'mtxtpregtmperf
        '
        Me.mtxtpregtmperf.Checked = False
        Me.mtxtpregtmperf.CustomFormat = "M/d/yyyy hh:mm tt"
        Me.mtxtpregtmperf.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.mtxtpregtmperf.Location = New System.Drawing.Point(124, 13)
        Me.mtxtpregtmperf.Name = "mtxtpregtmperf"
        Me.mtxtpregtmperf.Size = New System.Drawing.Size(153, 20)
        Me.mtxtpregtmperf.TabIndex = 92
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 17)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(112, 13)
        Me.Label23.TabIndex = 90
        Me.Label23.Text = "Date/Time Performed:"
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.rbpregri)
        Me.GroupBox34.Controls.Add(Me.rbpregrp)
        Me.GroupBox34.Controls.Add(Me.rbpregrn)
        Me.GroupBox34.Location = New System.Drawing.Point(6, 42)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(629, 51)
        Me.GroupBox34.TabIndex = 67
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "Results"
        '
        'rbpregri
        '
        Me.rbpregri.AutoSize = True
        Me.rbpregri.Location = New System.Drawing.Point(454, 19)
        Me.rbpregri.Name = "rbpregri"
        Me.rbpregri.Size = New System.Drawing.Size(124, 17)
        Me.rbpregri.TabIndex = 70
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
        Me.rbpregrp.TabIndex = 68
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
        Me.rbpregrn.TabIndex = 69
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
        Me.rbpregna.TabIndex = 66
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
        Me.rbpregy.TabIndex = 64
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
        Me.rbpregn.TabIndex = 65
        Me.rbpregn.TabStop = True
        Me.rbpregn.Text = "No"
        Me.rbpregn.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.rbwttc16)
        Me.GroupBox32.Controls.Add(Me.rbwttc8)
        Me.GroupBox32.Location = New System.Drawing.Point(3, 86)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(641, 48)
        Me.GroupBox32.TabIndex = 266
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "1. Weeks of topical treatment completed"
        '
        'rbwttc16
        '
        Me.rbwttc16.AutoSize = True
        Me.rbwttc16.Location = New System.Drawing.Point(125, 19)
        Me.rbwttc16.Name = "rbwttc16"
        Me.rbwttc16.Size = New System.Drawing.Size(71, 17)
        Me.rbwttc16.TabIndex = 12
        Me.rbwttc16.TabStop = True
        Me.rbwttc16.Text = "16 weeks"
        Me.rbwttc16.UseVisualStyleBackColor = True
        '
        'rbwttc8
        '
        Me.rbwttc8.AutoSize = True
        Me.rbwttc8.Location = New System.Drawing.Point(9, 19)
        Me.rbwttc8.Name = "rbwttc8"
        Me.rbwttc8.Size = New System.Drawing.Size(65, 17)
        Me.rbwttc8.TabIndex = 11
        Me.rbwttc8.TabStop = True
        Me.rbwttc8.Text = "8 weeks"
        Me.rbwttc8.UseVisualStyleBackColor = True
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.rbcondn)
        Me.GroupBox31.Controls.Add(Me.rbcondy)
        Me.GroupBox31.Location = New System.Drawing.Point(4, 2654)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(641, 48)
        Me.GroupBox31.TabIndex = 280
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "14. Were condyloma treated?"
        '
        'rbcondn
        '
        Me.rbcondn.AutoSize = True
        Me.rbcondn.Location = New System.Drawing.Point(252, 19)
        Me.rbcondn.Name = "rbcondn"
        Me.rbcondn.Size = New System.Drawing.Size(39, 17)
        Me.rbcondn.TabIndex = 214
        Me.rbcondn.TabStop = True
        Me.rbcondn.Text = "No"
        Me.rbcondn.UseVisualStyleBackColor = True
        '
        'rbcondy
        '
        Me.rbcondy.AutoSize = True
        Me.rbcondy.Location = New System.Drawing.Point(9, 19)
        Me.rbcondy.Name = "rbcondy"
        Me.rbcondy.Size = New System.Drawing.Size(234, 17)
        Me.rbcondy.TabIndex = 213
        Me.rbcondy.TabStop = True
        Me.rbcondy.Text = "Yes   (Complete Condyloma Treatment Form)"
        Me.rbcondy.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.GroupBox30)
        Me.GroupBox29.Controls.Add(Me.rbpin)
        Me.GroupBox29.Controls.Add(Me.rbpiy)
        Me.GroupBox29.Location = New System.Drawing.Point(4, 2533)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(641, 115)
        Me.GroupBox29.TabIndex = 279
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "13. Was participant instructed to inform clinician if symptoms develop or worsen o" & _
    "r there is a perceived change in the lesions?"
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.txtpiwhy)
        Me.GroupBox30.Location = New System.Drawing.Point(6, 42)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox30.TabIndex = 210
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "If No, Why?"
        '
        'txtpiwhy
        '
        Me.txtpiwhy.Location = New System.Drawing.Point(6, 19)
        Me.txtpiwhy.Name = "txtpiwhy"
        Me.txtpiwhy.Size = New System.Drawing.Size(614, 33)
        Me.txtpiwhy.TabIndex = 211
        Me.txtpiwhy.Text = ""
        '
        'rbpin
        '
        Me.rbpin.AutoSize = True
        Me.rbpin.Location = New System.Drawing.Point(122, 19)
        Me.rbpin.Name = "rbpin"
        Me.rbpin.Size = New System.Drawing.Size(39, 17)
        Me.rbpin.TabIndex = 209
        Me.rbpin.TabStop = True
        Me.rbpin.Text = "No"
        Me.rbpin.UseVisualStyleBackColor = True
        '
        'rbpiy
        '
        Me.rbpiy.AutoSize = True
        Me.rbpiy.Location = New System.Drawing.Point(6, 19)
        Me.rbpiy.Name = "rbpiy"
        Me.rbpiy.Size = New System.Drawing.Size(43, 17)
        Me.rbpiy.TabIndex = 208
        Me.rbpiy.TabStop = True
        Me.rbpiy.Text = "Yes"
        Me.rbpiy.UseVisualStyleBackColor = True
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Panel5)
        Me.GroupBox28.Controls.Add(Me.Panel4)
        Me.GroupBox28.Controls.Add(Me.Panel3)
        Me.GroupBox28.Controls.Add(Me.Panel2)
        Me.GroupBox28.Controls.Add(Me.Panel6)
        Me.GroupBox28.Controls.Add(Me.Label9)
        Me.GroupBox28.Controls.Add(Me.Label8)
        Me.GroupBox28.Controls.Add(Me.Label6)
        Me.GroupBox28.Controls.Add(Me.Label2)
        Me.GroupBox28.Controls.Add(Me.Label1)
        Me.GroupBox28.Controls.Add(Me.Label5)
        Me.GroupBox28.Controls.Add(Me.Label4)
        Me.GroupBox28.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox28.Location = New System.Drawing.Point(4, 2306)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(641, 221)
        Me.GroupBox28.TabIndex = 278
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "12. Clinical Summary for HRA Exam"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.rbcsnhsiln)
        Me.Panel5.Controls.Add(Me.rbcsnhsily)
        Me.Panel5.Location = New System.Drawing.Point(372, 186)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(258, 31)
        Me.Panel5.TabIndex = 204
        '
        'rbcsnhsiln
        '
        Me.rbcsnhsiln.AutoSize = True
        Me.rbcsnhsiln.Location = New System.Drawing.Point(112, 4)
        Me.rbcsnhsiln.Name = "rbcsnhsiln"
        Me.rbcsnhsiln.Size = New System.Drawing.Size(39, 17)
        Me.rbcsnhsiln.TabIndex = 206
        Me.rbcsnhsiln.TabStop = True
        Me.rbcsnhsiln.Text = "No"
        Me.rbcsnhsiln.UseVisualStyleBackColor = True
        '
        'rbcsnhsily
        '
        Me.rbcsnhsily.AutoSize = True
        Me.rbcsnhsily.Location = New System.Drawing.Point(16, 4)
        Me.rbcsnhsily.Name = "rbcsnhsily"
        Me.rbcsnhsily.Size = New System.Drawing.Size(43, 17)
        Me.rbcsnhsily.TabIndex = 205
        Me.rbcsnhsily.TabStop = True
        Me.rbcsnhsily.Text = "Yes"
        Me.rbcsnhsily.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.rbcsshsiln)
        Me.Panel4.Controls.Add(Me.rbcsshsily)
        Me.Panel4.Location = New System.Drawing.Point(372, 153)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(258, 27)
        Me.Panel4.TabIndex = 201
        '
        'rbcsshsiln
        '
        Me.rbcsshsiln.AutoSize = True
        Me.rbcsshsiln.Location = New System.Drawing.Point(112, 3)
        Me.rbcsshsiln.Name = "rbcsshsiln"
        Me.rbcsshsiln.Size = New System.Drawing.Size(39, 17)
        Me.rbcsshsiln.TabIndex = 203
        Me.rbcsshsiln.TabStop = True
        Me.rbcsshsiln.Text = "No"
        Me.rbcsshsiln.UseVisualStyleBackColor = True
        '
        'rbcsshsily
        '
        Me.rbcsshsily.AutoSize = True
        Me.rbcsshsily.Location = New System.Drawing.Point(16, 3)
        Me.rbcsshsily.Name = "rbcsshsily"
        Me.rbcsshsily.Size = New System.Drawing.Size(43, 17)
        Me.rbcsshsily.TabIndex = 202
        Me.rbcsshsily.TabStop = True
        Me.rbcsshsily.Text = "Yes"
        Me.rbcsshsily.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rbcsbpna)
        Me.Panel3.Controls.Add(Me.rbcsbpn)
        Me.Panel3.Controls.Add(Me.rbcsbpy)
        Me.Panel3.Location = New System.Drawing.Point(372, 119)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(258, 28)
        Me.Panel3.TabIndex = 197
        '
        'rbcsbpna
        '
        Me.rbcsbpna.AutoSize = True
        Me.rbcsbpna.Location = New System.Drawing.Point(191, 4)
        Me.rbcsbpna.Name = "rbcsbpna"
        Me.rbcsbpna.Size = New System.Drawing.Size(45, 17)
        Me.rbcsbpna.TabIndex = 200
        Me.rbcsbpna.TabStop = True
        Me.rbcsbpna.Text = "N/A"
        Me.rbcsbpna.UseVisualStyleBackColor = True
        '
        'rbcsbpn
        '
        Me.rbcsbpn.AutoSize = True
        Me.rbcsbpn.Location = New System.Drawing.Point(112, 4)
        Me.rbcsbpn.Name = "rbcsbpn"
        Me.rbcsbpn.Size = New System.Drawing.Size(39, 17)
        Me.rbcsbpn.TabIndex = 199
        Me.rbcsbpn.TabStop = True
        Me.rbcsbpn.Text = "No"
        Me.rbcsbpn.UseVisualStyleBackColor = True
        '
        'rbcsbpy
        '
        Me.rbcsbpy.AutoSize = True
        Me.rbcsbpy.Location = New System.Drawing.Point(16, 4)
        Me.rbcsbpy.Name = "rbcsbpy"
        Me.rbcsbpy.Size = New System.Drawing.Size(43, 17)
        Me.rbcsbpy.TabIndex = 198
        Me.rbcsbpy.TabStop = True
        Me.rbcsbpy.Text = "Yes"
        Me.rbcsbpy.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbcsscn)
        Me.Panel2.Controls.Add(Me.rbcsscy)
        Me.Panel2.Location = New System.Drawing.Point(372, 75)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(258, 38)
        Me.Panel2.TabIndex = 194
        '
        'rbcsscn
        '
        Me.rbcsscn.AutoSize = True
        Me.rbcsscn.Location = New System.Drawing.Point(112, 13)
        Me.rbcsscn.Name = "rbcsscn"
        Me.rbcsscn.Size = New System.Drawing.Size(39, 17)
        Me.rbcsscn.TabIndex = 196
        Me.rbcsscn.TabStop = True
        Me.rbcsscn.Text = "No"
        Me.rbcsscn.UseVisualStyleBackColor = True
        '
        'rbcsscy
        '
        Me.rbcsscy.AutoSize = True
        Me.rbcsscy.Location = New System.Drawing.Point(16, 13)
        Me.rbcsscy.Name = "rbcsscy"
        Me.rbcsscy.Size = New System.Drawing.Size(43, 17)
        Me.rbcsscy.TabIndex = 195
        Me.rbcsscy.TabStop = True
        Me.rbcsscy.Text = "Yes"
        Me.rbcsscy.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.rbcsstn)
        Me.Panel6.Controls.Add(Me.rbcssty)
        Me.Panel6.Location = New System.Drawing.Point(372, 20)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(258, 35)
        Me.Panel6.TabIndex = 191
        '
        'rbcsstn
        '
        Me.rbcsstn.AutoSize = True
        Me.rbcsstn.Location = New System.Drawing.Point(112, 11)
        Me.rbcsstn.Name = "rbcsstn"
        Me.rbcsstn.Size = New System.Drawing.Size(39, 17)
        Me.rbcsstn.TabIndex = 193
        Me.rbcsstn.TabStop = True
        Me.rbcsstn.Text = "No"
        Me.rbcsstn.UseVisualStyleBackColor = True
        '
        'rbcssty
        '
        Me.rbcssty.AutoSize = True
        Me.rbcssty.Location = New System.Drawing.Point(16, 11)
        Me.rbcssty.Name = "rbcssty"
        Me.rbcssty.Size = New System.Drawing.Size(43, 17)
        Me.rbcssty.TabIndex = 192
        Me.rbcssty.TabStop = True
        Me.rbcssty.Text = "Yes"
        Me.rbcssty.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 192)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(157, 13)
        Me.Label9.TabIndex = 63
        Me.Label9.Text = "Is there suspicion of new HSIL?"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(300, 13)
        Me.Label8.TabIndex = 61
        Me.Label8.Text = "(If suspicious for cancer, contact the Quality Control Committee)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 156)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(175, 13)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Is there suspected persistent HSIL?"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(157, 13)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "If Yes, was a biopsy performed?"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(212, 13)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Is the exam clinically suspicious for cancer?"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(336, 13)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "(Do not switch therapies after the 16 week dose until the 6 month visit)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 13)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Is the participant switching therapies?"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(635, 202)
        Me.ShapeContainer1.TabIndex = 50
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 8
        Me.LineShape4.X2 = 626
        Me.LineShape4.Y1 = 164
        Me.LineShape4.Y2 = 164
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 8
        Me.LineShape3.X2 = 626
        Me.LineShape3.Y1 = 131
        Me.LineShape3.Y2 = 131
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 8
        Me.LineShape2.X2 = 626
        Me.LineShape2.Y1 = 97
        Me.LineShape2.Y2 = 97
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 8
        Me.LineShape1.X2 = 626
        Me.LineShape1.Y1 = 50
        Me.LineShape1.Y2 = 50
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.GroupBox70)
        Me.GroupBox18.Controls.Add(Me.GroupBox44)
        Me.GroupBox18.Controls.Add(Me.GroupBox46)
        Me.GroupBox18.Controls.Add(Me.GroupBox48)
        Me.GroupBox18.Controls.Add(Me.GroupBox26)
        Me.GroupBox18.Controls.Add(Me.GroupBox27)
        Me.GroupBox18.Controls.Add(Me.GroupBox19)
        Me.GroupBox18.Controls.Add(Me.GroupBox20)
        Me.GroupBox18.Controls.Add(Me.GroupBox21)
        Me.GroupBox18.Controls.Add(Me.GroupBox22)
        Me.GroupBox18.Controls.Add(Me.GroupBox23)
        Me.GroupBox18.Controls.Add(Me.GroupBox24)
        Me.GroupBox18.Controls.Add(Me.GroupBox25)
        Me.GroupBox18.Controls.Add(Me.rbosfn)
        Me.GroupBox18.Controls.Add(Me.rbosfy)
        Me.GroupBox18.Location = New System.Drawing.Point(4, 1427)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(641, 873)
        Me.GroupBox18.TabIndex = 277
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "11. Other significant clinical findings?"
        '
        'GroupBox70
        '
        Me.GroupBox70.Controls.Add(Me.GroupBox71)
        Me.GroupBox70.Controls.Add(Me.txtosffist)
        Me.GroupBox70.Controls.Add(Me.cbosffistp)
        Me.GroupBox70.Controls.Add(Me.cbosffisti)
        Me.GroupBox70.Controls.Add(Me.cbosffist)
        Me.GroupBox70.Location = New System.Drawing.Point(13, 415)
        Me.GroupBox70.Name = "GroupBox70"
        Me.GroupBox70.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox70.TabIndex = 183
        Me.GroupBox70.TabStop = False
        '
        'GroupBox71
        '
        Me.GroupBox71.Controls.Add(Me.cbosffistn)
        Me.GroupBox71.Controls.Add(Me.cbosffisty)
        Me.GroupBox71.Location = New System.Drawing.Point(239, 16)
        Me.GroupBox71.Name = "GroupBox71"
        Me.GroupBox71.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox71.TabIndex = 146
        Me.GroupBox71.TabStop = False
        Me.GroupBox71.Text = "Tissue Reaction to Treatment?"
        '
        'cbosffistn
        '
        Me.cbosffistn.AutoSize = True
        Me.cbosffistn.Location = New System.Drawing.Point(90, 14)
        Me.cbosffistn.Name = "cbosffistn"
        Me.cbosffistn.Size = New System.Drawing.Size(39, 17)
        Me.cbosffistn.TabIndex = 148
        Me.cbosffistn.TabStop = True
        Me.cbosffistn.Text = "No"
        Me.cbosffistn.UseVisualStyleBackColor = True
        '
        'cbosffisty
        '
        Me.cbosffisty.AutoSize = True
        Me.cbosffisty.Location = New System.Drawing.Point(15, 14)
        Me.cbosffisty.Name = "cbosffisty"
        Me.cbosffisty.Size = New System.Drawing.Size(43, 17)
        Me.cbosffisty.TabIndex = 147
        Me.cbosffisty.TabStop = True
        Me.cbosffisty.Text = "Yes"
        Me.cbosffisty.UseVisualStyleBackColor = True
        '
        'txtosffist
        '
        Me.txtosffist.Location = New System.Drawing.Point(418, 19)
        Me.txtosffist.Name = "txtosffist"
        Me.txtosffist.Size = New System.Drawing.Size(198, 33)
        Me.txtosffist.TabIndex = 149
        Me.txtosffist.Text = ""
        '
        'cbosffistp
        '
        Me.cbosffistp.AutoSize = True
        Me.cbosffistp.Location = New System.Drawing.Point(172, 26)
        Me.cbosffistp.Name = "cbosffistp"
        Me.cbosffistp.Size = New System.Drawing.Size(63, 17)
        Me.cbosffistp.TabIndex = 145
        Me.cbosffistp.TabStop = True
        Me.cbosffistp.Text = "Perianal"
        Me.cbosffistp.UseVisualStyleBackColor = True
        '
        'cbosffisti
        '
        Me.cbosffisti.AutoSize = True
        Me.cbosffisti.Location = New System.Drawing.Point(97, 26)
        Me.cbosffisti.Name = "cbosffisti"
        Me.cbosffisti.Size = New System.Drawing.Size(69, 17)
        Me.cbosffisti.TabIndex = 144
        Me.cbosffisti.TabStop = True
        Me.cbosffisti.Text = "Intra-anal"
        Me.cbosffisti.UseVisualStyleBackColor = True
        '
        'cbosffist
        '
        Me.cbosffist.AutoSize = True
        Me.cbosffist.Location = New System.Drawing.Point(6, 26)
        Me.cbosffist.Name = "cbosffist"
        Me.cbosffist.Size = New System.Drawing.Size(56, 17)
        Me.cbosffist.TabIndex = 143
        Me.cbosffist.Text = "Fistula"
        Me.cbosffist.UseVisualStyleBackColor = True
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.GroupBox45)
        Me.GroupBox44.Controls.Add(Me.txtosfot)
        Me.GroupBox44.Controls.Add(Me.cbosfotp)
        Me.GroupBox44.Controls.Add(Me.cbosfoti)
        Me.GroupBox44.Controls.Add(Me.cbosfot)
        Me.GroupBox44.Location = New System.Drawing.Point(13, 803)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox44.TabIndex = 182
        Me.GroupBox44.TabStop = False
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.cbosfotn)
        Me.GroupBox45.Controls.Add(Me.cbosfoty)
        Me.GroupBox45.Location = New System.Drawing.Point(239, 16)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox45.TabIndex = 186
        Me.GroupBox45.TabStop = False
        Me.GroupBox45.Text = "Tissue Reaction to Treatment?"
        '
        'cbosfotn
        '
        Me.cbosfotn.AutoSize = True
        Me.cbosfotn.Location = New System.Drawing.Point(90, 14)
        Me.cbosfotn.Name = "cbosfotn"
        Me.cbosfotn.Size = New System.Drawing.Size(39, 17)
        Me.cbosfotn.TabIndex = 188
        Me.cbosfotn.TabStop = True
        Me.cbosfotn.Text = "No"
        Me.cbosfotn.UseVisualStyleBackColor = True
        '
        'cbosfoty
        '
        Me.cbosfoty.AutoSize = True
        Me.cbosfoty.Location = New System.Drawing.Point(15, 14)
        Me.cbosfoty.Name = "cbosfoty"
        Me.cbosfoty.Size = New System.Drawing.Size(43, 17)
        Me.cbosfoty.TabIndex = 187
        Me.cbosfoty.TabStop = True
        Me.cbosfoty.Text = "Yes"
        Me.cbosfoty.UseVisualStyleBackColor = True
        '
        'txtosfot
        '
        Me.txtosfot.Location = New System.Drawing.Point(418, 19)
        Me.txtosfot.Name = "txtosfot"
        Me.txtosfot.Size = New System.Drawing.Size(198, 33)
        Me.txtosfot.TabIndex = 189
        Me.txtosfot.Text = ""
        '
        'cbosfotp
        '
        Me.cbosfotp.AutoSize = True
        Me.cbosfotp.Location = New System.Drawing.Point(172, 26)
        Me.cbosfotp.Name = "cbosfotp"
        Me.cbosfotp.Size = New System.Drawing.Size(63, 17)
        Me.cbosfotp.TabIndex = 185
        Me.cbosfotp.TabStop = True
        Me.cbosfotp.Text = "Perianal"
        Me.cbosfotp.UseVisualStyleBackColor = True
        '
        'cbosfoti
        '
        Me.cbosfoti.AutoSize = True
        Me.cbosfoti.Location = New System.Drawing.Point(97, 26)
        Me.cbosfoti.Name = "cbosfoti"
        Me.cbosfoti.Size = New System.Drawing.Size(69, 17)
        Me.cbosfoti.TabIndex = 184
        Me.cbosfoti.TabStop = True
        Me.cbosfoti.Text = "Intra-anal"
        Me.cbosfoti.UseVisualStyleBackColor = True
        '
        'cbosfot
        '
        Me.cbosfot.AutoSize = True
        Me.cbosfot.Location = New System.Drawing.Point(6, 26)
        Me.cbosfot.Name = "cbosfot"
        Me.cbosfot.Size = New System.Drawing.Size(52, 17)
        Me.cbosfot.TabIndex = 183
        Me.cbosfot.Text = "Other"
        Me.cbosfot.UseVisualStyleBackColor = True
        '
        'GroupBox46
        '
        Me.GroupBox46.Controls.Add(Me.GroupBox47)
        Me.GroupBox46.Controls.Add(Me.txtosful)
        Me.GroupBox46.Controls.Add(Me.cbosfulp)
        Me.GroupBox46.Controls.Add(Me.cbosfuli)
        Me.GroupBox46.Controls.Add(Me.cbosful)
        Me.GroupBox46.Location = New System.Drawing.Point(13, 743)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox46.TabIndex = 174
        Me.GroupBox46.TabStop = False
        '
        'GroupBox47
        '
        Me.GroupBox47.Controls.Add(Me.cbosfuln)
        Me.GroupBox47.Controls.Add(Me.cbosfuly)
        Me.GroupBox47.Location = New System.Drawing.Point(239, 16)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox47.TabIndex = 178
        Me.GroupBox47.TabStop = False
        Me.GroupBox47.Text = "Tissue Reaction to Treatment?"
        '
        'cbosfuln
        '
        Me.cbosfuln.AutoSize = True
        Me.cbosfuln.Location = New System.Drawing.Point(90, 14)
        Me.cbosfuln.Name = "cbosfuln"
        Me.cbosfuln.Size = New System.Drawing.Size(39, 17)
        Me.cbosfuln.TabIndex = 180
        Me.cbosfuln.TabStop = True
        Me.cbosfuln.Text = "No"
        Me.cbosfuln.UseVisualStyleBackColor = True
        '
        'cbosfuly
        '
        Me.cbosfuly.AutoSize = True
        Me.cbosfuly.Location = New System.Drawing.Point(15, 14)
        Me.cbosfuly.Name = "cbosfuly"
        Me.cbosfuly.Size = New System.Drawing.Size(43, 17)
        Me.cbosfuly.TabIndex = 179
        Me.cbosfuly.TabStop = True
        Me.cbosfuly.Text = "Yes"
        Me.cbosfuly.UseVisualStyleBackColor = True
        '
        'txtosful
        '
        Me.txtosful.Location = New System.Drawing.Point(418, 19)
        Me.txtosful.Name = "txtosful"
        Me.txtosful.Size = New System.Drawing.Size(196, 33)
        Me.txtosful.TabIndex = 181
        Me.txtosful.Text = ""
        '
        'cbosfulp
        '
        Me.cbosfulp.AutoSize = True
        Me.cbosfulp.Location = New System.Drawing.Point(172, 26)
        Me.cbosfulp.Name = "cbosfulp"
        Me.cbosfulp.Size = New System.Drawing.Size(63, 17)
        Me.cbosfulp.TabIndex = 177
        Me.cbosfulp.TabStop = True
        Me.cbosfulp.Text = "Perianal"
        Me.cbosfulp.UseVisualStyleBackColor = True
        '
        'cbosfuli
        '
        Me.cbosfuli.AutoSize = True
        Me.cbosfuli.Location = New System.Drawing.Point(97, 26)
        Me.cbosfuli.Name = "cbosfuli"
        Me.cbosfuli.Size = New System.Drawing.Size(69, 17)
        Me.cbosfuli.TabIndex = 176
        Me.cbosfuli.TabStop = True
        Me.cbosfuli.Text = "Intra-anal"
        Me.cbosfuli.UseVisualStyleBackColor = True
        '
        'cbosful
        '
        Me.cbosful.AutoSize = True
        Me.cbosful.Location = New System.Drawing.Point(6, 26)
        Me.cbosful.Name = "cbosful"
        Me.cbosful.Size = New System.Drawing.Size(74, 17)
        Me.cbosful.TabIndex = 175
        Me.cbosful.Text = "Ulceration"
        Me.cbosful.UseVisualStyleBackColor = True
        '
        'GroupBox48
        '
        Me.GroupBox48.Controls.Add(Me.GroupBox49)
        Me.GroupBox48.Controls.Add(Me.txtosften)
        Me.GroupBox48.Controls.Add(Me.cbosftenp)
        Me.GroupBox48.Controls.Add(Me.cbosfteni)
        Me.GroupBox48.Controls.Add(Me.cbosften)
        Me.GroupBox48.Location = New System.Drawing.Point(13, 676)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox48.TabIndex = 166
        Me.GroupBox48.TabStop = False
        '
        'GroupBox49
        '
        Me.GroupBox49.Controls.Add(Me.cbosftenn)
        Me.GroupBox49.Controls.Add(Me.cbosfteny)
        Me.GroupBox49.Location = New System.Drawing.Point(239, 16)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox49.TabIndex = 170
        Me.GroupBox49.TabStop = False
        Me.GroupBox49.Text = "Tissue Reaction to Treatment?"
        '
        'cbosftenn
        '
        Me.cbosftenn.AutoSize = True
        Me.cbosftenn.Location = New System.Drawing.Point(90, 14)
        Me.cbosftenn.Name = "cbosftenn"
        Me.cbosftenn.Size = New System.Drawing.Size(39, 17)
        Me.cbosftenn.TabIndex = 172
        Me.cbosftenn.TabStop = True
        Me.cbosftenn.Text = "No"
        Me.cbosftenn.UseVisualStyleBackColor = True
        '
        'cbosfteny
        '
        Me.cbosfteny.AutoSize = True
        Me.cbosfteny.Location = New System.Drawing.Point(15, 14)
        Me.cbosfteny.Name = "cbosfteny"
        Me.cbosfteny.Size = New System.Drawing.Size(43, 17)
        Me.cbosfteny.TabIndex = 171
        Me.cbosfteny.TabStop = True
        Me.cbosfteny.Text = "Yes"
        Me.cbosfteny.UseVisualStyleBackColor = True
        '
        'txtosften
        '
        Me.txtosften.Location = New System.Drawing.Point(418, 19)
        Me.txtosften.Name = "txtosften"
        Me.txtosften.Size = New System.Drawing.Size(198, 33)
        Me.txtosften.TabIndex = 173
        Me.txtosften.Text = ""
        '
        'cbosftenp
        '
        Me.cbosftenp.AutoSize = True
        Me.cbosftenp.Location = New System.Drawing.Point(172, 26)
        Me.cbosftenp.Name = "cbosftenp"
        Me.cbosftenp.Size = New System.Drawing.Size(63, 17)
        Me.cbosftenp.TabIndex = 169
        Me.cbosftenp.TabStop = True
        Me.cbosftenp.Text = "Perianal"
        Me.cbosftenp.UseVisualStyleBackColor = True
        '
        'cbosfteni
        '
        Me.cbosfteni.AutoSize = True
        Me.cbosfteni.Location = New System.Drawing.Point(97, 26)
        Me.cbosfteni.Name = "cbosfteni"
        Me.cbosfteni.Size = New System.Drawing.Size(69, 17)
        Me.cbosfteni.TabIndex = 168
        Me.cbosfteni.TabStop = True
        Me.cbosfteni.Text = "Intra-anal"
        Me.cbosfteni.UseVisualStyleBackColor = True
        '
        'cbosften
        '
        Me.cbosften.AutoSize = True
        Me.cbosften.Location = New System.Drawing.Point(6, 26)
        Me.cbosften.Name = "cbosften"
        Me.cbosften.Size = New System.Drawing.Size(82, 17)
        Me.cbosften.TabIndex = 167
        Me.cbosften.Text = "Tenderness"
        Me.cbosften.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.GroupBox43)
        Me.GroupBox26.Controls.Add(Me.txtosfex)
        Me.GroupBox26.Controls.Add(Me.cbosfexp)
        Me.GroupBox26.Controls.Add(Me.cbosfexi)
        Me.GroupBox26.Controls.Add(Me.cbosfex)
        Me.GroupBox26.Location = New System.Drawing.Point(13, 609)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox26.TabIndex = 158
        Me.GroupBox26.TabStop = False
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.cbosfexn)
        Me.GroupBox43.Controls.Add(Me.cbosfexy)
        Me.GroupBox43.Location = New System.Drawing.Point(239, 16)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox43.TabIndex = 162
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "Tissue Reaction to Treatment?"
        '
        'cbosfexn
        '
        Me.cbosfexn.AutoSize = True
        Me.cbosfexn.Location = New System.Drawing.Point(90, 14)
        Me.cbosfexn.Name = "cbosfexn"
        Me.cbosfexn.Size = New System.Drawing.Size(39, 17)
        Me.cbosfexn.TabIndex = 164
        Me.cbosfexn.TabStop = True
        Me.cbosfexn.Text = "No"
        Me.cbosfexn.UseVisualStyleBackColor = True
        '
        'cbosfexy
        '
        Me.cbosfexy.AutoSize = True
        Me.cbosfexy.Location = New System.Drawing.Point(15, 14)
        Me.cbosfexy.Name = "cbosfexy"
        Me.cbosfexy.Size = New System.Drawing.Size(43, 17)
        Me.cbosfexy.TabIndex = 163
        Me.cbosfexy.TabStop = True
        Me.cbosfexy.Text = "Yes"
        Me.cbosfexy.UseVisualStyleBackColor = True
        '
        'txtosfex
        '
        Me.txtosfex.Location = New System.Drawing.Point(418, 19)
        Me.txtosfex.Name = "txtosfex"
        Me.txtosfex.Size = New System.Drawing.Size(198, 33)
        Me.txtosfex.TabIndex = 165
        Me.txtosfex.Text = ""
        '
        'cbosfexp
        '
        Me.cbosfexp.AutoSize = True
        Me.cbosfexp.Location = New System.Drawing.Point(172, 26)
        Me.cbosfexp.Name = "cbosfexp"
        Me.cbosfexp.Size = New System.Drawing.Size(63, 17)
        Me.cbosfexp.TabIndex = 161
        Me.cbosfexp.TabStop = True
        Me.cbosfexp.Text = "Perianal"
        Me.cbosfexp.UseVisualStyleBackColor = True
        '
        'cbosfexi
        '
        Me.cbosfexi.AutoSize = True
        Me.cbosfexi.Location = New System.Drawing.Point(97, 26)
        Me.cbosfexi.Name = "cbosfexi"
        Me.cbosfexi.Size = New System.Drawing.Size(69, 17)
        Me.cbosfexi.TabIndex = 160
        Me.cbosfexi.TabStop = True
        Me.cbosfexi.Text = "Intra-anal"
        Me.cbosfexi.UseVisualStyleBackColor = True
        '
        'cbosfex
        '
        Me.cbosfex.AutoSize = True
        Me.cbosfex.Location = New System.Drawing.Point(6, 26)
        Me.cbosfex.Name = "cbosfex"
        Me.cbosfex.Size = New System.Drawing.Size(78, 17)
        Me.cbosfex.TabIndex = 159
        Me.cbosfex.Text = "Excoriation"
        Me.cbosfex.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.GroupBox42)
        Me.GroupBox27.Controls.Add(Me.txtosfhs)
        Me.GroupBox27.Controls.Add(Me.cbosfhsp)
        Me.GroupBox27.Controls.Add(Me.cbosfhsi)
        Me.GroupBox27.Controls.Add(Me.cbosfhs)
        Me.GroupBox27.Location = New System.Drawing.Point(13, 549)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox27.TabIndex = 150
        Me.GroupBox27.TabStop = False
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.cbosfhsn)
        Me.GroupBox42.Controls.Add(Me.cbosfhsy)
        Me.GroupBox42.Location = New System.Drawing.Point(239, 16)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox42.TabIndex = 154
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Text = "Tissue Reaction to Treatment?"
        '
        'cbosfhsn
        '
        Me.cbosfhsn.AutoSize = True
        Me.cbosfhsn.Location = New System.Drawing.Point(90, 14)
        Me.cbosfhsn.Name = "cbosfhsn"
        Me.cbosfhsn.Size = New System.Drawing.Size(39, 17)
        Me.cbosfhsn.TabIndex = 156
        Me.cbosfhsn.TabStop = True
        Me.cbosfhsn.Text = "No"
        Me.cbosfhsn.UseVisualStyleBackColor = True
        '
        'cbosfhsy
        '
        Me.cbosfhsy.AutoSize = True
        Me.cbosfhsy.Location = New System.Drawing.Point(15, 14)
        Me.cbosfhsy.Name = "cbosfhsy"
        Me.cbosfhsy.Size = New System.Drawing.Size(43, 17)
        Me.cbosfhsy.TabIndex = 155
        Me.cbosfhsy.TabStop = True
        Me.cbosfhsy.Text = "Yes"
        Me.cbosfhsy.UseVisualStyleBackColor = True
        '
        'txtosfhs
        '
        Me.txtosfhs.Location = New System.Drawing.Point(418, 19)
        Me.txtosfhs.Name = "txtosfhs"
        Me.txtosfhs.Size = New System.Drawing.Size(196, 33)
        Me.txtosfhs.TabIndex = 157
        Me.txtosfhs.Text = ""
        '
        'cbosfhsp
        '
        Me.cbosfhsp.AutoSize = True
        Me.cbosfhsp.Location = New System.Drawing.Point(172, 26)
        Me.cbosfhsp.Name = "cbosfhsp"
        Me.cbosfhsp.Size = New System.Drawing.Size(63, 17)
        Me.cbosfhsp.TabIndex = 153
        Me.cbosfhsp.TabStop = True
        Me.cbosfhsp.Text = "Perianal"
        Me.cbosfhsp.UseVisualStyleBackColor = True
        '
        'cbosfhsi
        '
        Me.cbosfhsi.AutoSize = True
        Me.cbosfhsi.Location = New System.Drawing.Point(97, 26)
        Me.cbosfhsi.Name = "cbosfhsi"
        Me.cbosfhsi.Size = New System.Drawing.Size(69, 17)
        Me.cbosfhsi.TabIndex = 152
        Me.cbosfhsi.TabStop = True
        Me.cbosfhsi.Text = "Intra-anal"
        Me.cbosfhsi.UseVisualStyleBackColor = True
        '
        'cbosfhs
        '
        Me.cbosfhs.AutoSize = True
        Me.cbosfhs.Location = New System.Drawing.Point(6, 26)
        Me.cbosfhs.Name = "cbosfhs"
        Me.cbosfhs.Size = New System.Drawing.Size(48, 17)
        Me.cbosfhs.TabIndex = 151
        Me.cbosfhs.Text = "HSV"
        Me.cbosfhs.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.GroupBox41)
        Me.GroupBox19.Controls.Add(Me.txtosfsc)
        Me.GroupBox19.Controls.Add(Me.cbosfscp)
        Me.GroupBox19.Controls.Add(Me.cbosfsci)
        Me.GroupBox19.Controls.Add(Me.cbosfsc)
        Me.GroupBox19.Location = New System.Drawing.Point(13, 482)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox19.TabIndex = 142
        Me.GroupBox19.TabStop = False
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.cbosfscn)
        Me.GroupBox41.Controls.Add(Me.cbosfscy)
        Me.GroupBox41.Location = New System.Drawing.Point(239, 16)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox41.TabIndex = 146
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Tissue Reaction to Treatment?"
        '
        'cbosfscn
        '
        Me.cbosfscn.AutoSize = True
        Me.cbosfscn.Location = New System.Drawing.Point(90, 14)
        Me.cbosfscn.Name = "cbosfscn"
        Me.cbosfscn.Size = New System.Drawing.Size(39, 17)
        Me.cbosfscn.TabIndex = 148
        Me.cbosfscn.TabStop = True
        Me.cbosfscn.Text = "No"
        Me.cbosfscn.UseVisualStyleBackColor = True
        '
        'cbosfscy
        '
        Me.cbosfscy.AutoSize = True
        Me.cbosfscy.Location = New System.Drawing.Point(15, 14)
        Me.cbosfscy.Name = "cbosfscy"
        Me.cbosfscy.Size = New System.Drawing.Size(43, 17)
        Me.cbosfscy.TabIndex = 147
        Me.cbosfscy.TabStop = True
        Me.cbosfscy.Text = "Yes"
        Me.cbosfscy.UseVisualStyleBackColor = True
        '
        'txtosfsc
        '
        Me.txtosfsc.Location = New System.Drawing.Point(418, 19)
        Me.txtosfsc.Name = "txtosfsc"
        Me.txtosfsc.Size = New System.Drawing.Size(198, 33)
        Me.txtosfsc.TabIndex = 149
        Me.txtosfsc.Text = ""
        '
        'cbosfscp
        '
        Me.cbosfscp.AutoSize = True
        Me.cbosfscp.Location = New System.Drawing.Point(172, 26)
        Me.cbosfscp.Name = "cbosfscp"
        Me.cbosfscp.Size = New System.Drawing.Size(63, 17)
        Me.cbosfscp.TabIndex = 145
        Me.cbosfscp.TabStop = True
        Me.cbosfscp.Text = "Perianal"
        Me.cbosfscp.UseVisualStyleBackColor = True
        '
        'cbosfsci
        '
        Me.cbosfsci.AutoSize = True
        Me.cbosfsci.Location = New System.Drawing.Point(97, 26)
        Me.cbosfsci.Name = "cbosfsci"
        Me.cbosfsci.Size = New System.Drawing.Size(69, 17)
        Me.cbosfsci.TabIndex = 144
        Me.cbosfsci.TabStop = True
        Me.cbosfsci.Text = "Intra-anal"
        Me.cbosfsci.UseVisualStyleBackColor = True
        '
        'cbosfsc
        '
        Me.cbosfsc.AutoSize = True
        Me.cbosfsc.Location = New System.Drawing.Point(6, 26)
        Me.cbosfsc.Name = "cbosfsc"
        Me.cbosfsc.Size = New System.Drawing.Size(48, 17)
        Me.cbosfsc.TabIndex = 143
        Me.cbosfsc.Text = "Scar"
        Me.cbosfsc.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.GroupBox40)
        Me.GroupBox20.Controls.Add(Me.txtosffi)
        Me.GroupBox20.Controls.Add(Me.cbosffip)
        Me.GroupBox20.Controls.Add(Me.cbosffii)
        Me.GroupBox20.Controls.Add(Me.cbosffi)
        Me.GroupBox20.Location = New System.Drawing.Point(13, 348)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox20.TabIndex = 134
        Me.GroupBox20.TabStop = False
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.cbosffin)
        Me.GroupBox40.Controls.Add(Me.cbosffiy)
        Me.GroupBox40.Location = New System.Drawing.Point(239, 16)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox40.TabIndex = 138
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Tissue Reaction to Treatment?"
        '
        'cbosffin
        '
        Me.cbosffin.AutoSize = True
        Me.cbosffin.Location = New System.Drawing.Point(90, 14)
        Me.cbosffin.Name = "cbosffin"
        Me.cbosffin.Size = New System.Drawing.Size(39, 17)
        Me.cbosffin.TabIndex = 140
        Me.cbosffin.TabStop = True
        Me.cbosffin.Text = "No"
        Me.cbosffin.UseVisualStyleBackColor = True
        '
        'cbosffiy
        '
        Me.cbosffiy.AutoSize = True
        Me.cbosffiy.Location = New System.Drawing.Point(15, 14)
        Me.cbosffiy.Name = "cbosffiy"
        Me.cbosffiy.Size = New System.Drawing.Size(43, 17)
        Me.cbosffiy.TabIndex = 139
        Me.cbosffiy.TabStop = True
        Me.cbosffiy.Text = "Yes"
        Me.cbosffiy.UseVisualStyleBackColor = True
        '
        'txtosffi
        '
        Me.txtosffi.Location = New System.Drawing.Point(418, 19)
        Me.txtosffi.Name = "txtosffi"
        Me.txtosffi.Size = New System.Drawing.Size(196, 33)
        Me.txtosffi.TabIndex = 141
        Me.txtosffi.Text = ""
        '
        'cbosffip
        '
        Me.cbosffip.AutoSize = True
        Me.cbosffip.Location = New System.Drawing.Point(172, 26)
        Me.cbosffip.Name = "cbosffip"
        Me.cbosffip.Size = New System.Drawing.Size(63, 17)
        Me.cbosffip.TabIndex = 137
        Me.cbosffip.TabStop = True
        Me.cbosffip.Text = "Perianal"
        Me.cbosffip.UseVisualStyleBackColor = True
        '
        'cbosffii
        '
        Me.cbosffii.AutoSize = True
        Me.cbosffii.Location = New System.Drawing.Point(90, 25)
        Me.cbosffii.Name = "cbosffii"
        Me.cbosffii.Size = New System.Drawing.Size(69, 17)
        Me.cbosffii.TabIndex = 136
        Me.cbosffii.TabStop = True
        Me.cbosffii.Text = "Intra-anal"
        Me.cbosffii.UseVisualStyleBackColor = True
        '
        'cbosffi
        '
        Me.cbosffi.AutoSize = True
        Me.cbosffi.Location = New System.Drawing.Point(6, 26)
        Me.cbosffi.Name = "cbosffi"
        Me.cbosffi.Size = New System.Drawing.Size(59, 17)
        Me.cbosffi.TabIndex = 135
        Me.cbosffi.Text = "Fissure"
        Me.cbosffi.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.GroupBox39)
        Me.GroupBox21.Controls.Add(Me.txtosfh)
        Me.GroupBox21.Controls.Add(Me.cbosfhp)
        Me.GroupBox21.Controls.Add(Me.cbosfhi)
        Me.GroupBox21.Controls.Add(Me.cbosfh)
        Me.GroupBox21.Location = New System.Drawing.Point(13, 288)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox21.TabIndex = 126
        Me.GroupBox21.TabStop = False
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.cbosfhn)
        Me.GroupBox39.Controls.Add(Me.cbosfhy)
        Me.GroupBox39.Location = New System.Drawing.Point(239, 16)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox39.TabIndex = 130
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Tissue Reaction to Treatment?"
        '
        'cbosfhn
        '
        Me.cbosfhn.AutoSize = True
        Me.cbosfhn.Location = New System.Drawing.Point(90, 14)
        Me.cbosfhn.Name = "cbosfhn"
        Me.cbosfhn.Size = New System.Drawing.Size(39, 17)
        Me.cbosfhn.TabIndex = 132
        Me.cbosfhn.TabStop = True
        Me.cbosfhn.Text = "No"
        Me.cbosfhn.UseVisualStyleBackColor = True
        '
        'cbosfhy
        '
        Me.cbosfhy.AutoSize = True
        Me.cbosfhy.Location = New System.Drawing.Point(15, 14)
        Me.cbosfhy.Name = "cbosfhy"
        Me.cbosfhy.Size = New System.Drawing.Size(43, 17)
        Me.cbosfhy.TabIndex = 131
        Me.cbosfhy.TabStop = True
        Me.cbosfhy.Text = "Yes"
        Me.cbosfhy.UseVisualStyleBackColor = True
        '
        'txtosfh
        '
        Me.txtosfh.Location = New System.Drawing.Point(418, 19)
        Me.txtosfh.Name = "txtosfh"
        Me.txtosfh.Size = New System.Drawing.Size(198, 33)
        Me.txtosfh.TabIndex = 133
        Me.txtosfh.Text = ""
        '
        'cbosfhp
        '
        Me.cbosfhp.AutoSize = True
        Me.cbosfhp.Location = New System.Drawing.Point(172, 26)
        Me.cbosfhp.Name = "cbosfhp"
        Me.cbosfhp.Size = New System.Drawing.Size(63, 17)
        Me.cbosfhp.TabIndex = 129
        Me.cbosfhp.TabStop = True
        Me.cbosfhp.Text = "Perianal"
        Me.cbosfhp.UseVisualStyleBackColor = True
        '
        'cbosfhi
        '
        Me.cbosfhi.AutoSize = True
        Me.cbosfhi.Location = New System.Drawing.Point(97, 26)
        Me.cbosfhi.Name = "cbosfhi"
        Me.cbosfhi.Size = New System.Drawing.Size(69, 17)
        Me.cbosfhi.TabIndex = 128
        Me.cbosfhi.TabStop = True
        Me.cbosfhi.Text = "Intra-anal"
        Me.cbosfhi.UseVisualStyleBackColor = True
        '
        'cbosfh
        '
        Me.cbosfh.AutoSize = True
        Me.cbosfh.Location = New System.Drawing.Point(6, 26)
        Me.cbosfh.Name = "cbosfh"
        Me.cbosfh.Size = New System.Drawing.Size(85, 17)
        Me.cbosfh.TabIndex = 127
        Me.cbosfh.Text = "Hemorrhoids"
        Me.cbosfh.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.GroupBox38)
        Me.GroupBox22.Controls.Add(Me.txtosfinf)
        Me.GroupBox22.Controls.Add(Me.cbosfinfp)
        Me.GroupBox22.Controls.Add(Me.cbosfinfi)
        Me.GroupBox22.Controls.Add(Me.cbosfinf)
        Me.GroupBox22.Location = New System.Drawing.Point(13, 228)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox22.TabIndex = 118
        Me.GroupBox22.TabStop = False
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.cbosfinfn)
        Me.GroupBox38.Controls.Add(Me.cbosfinfy)
        Me.GroupBox38.Location = New System.Drawing.Point(239, 16)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox38.TabIndex = 122
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "Tissue Reaction to Treatment?"
        '
        'cbosfinfn
        '
        Me.cbosfinfn.AutoSize = True
        Me.cbosfinfn.Location = New System.Drawing.Point(90, 14)
        Me.cbosfinfn.Name = "cbosfinfn"
        Me.cbosfinfn.Size = New System.Drawing.Size(39, 17)
        Me.cbosfinfn.TabIndex = 124
        Me.cbosfinfn.TabStop = True
        Me.cbosfinfn.Text = "No"
        Me.cbosfinfn.UseVisualStyleBackColor = True
        '
        'cbosfinfy
        '
        Me.cbosfinfy.AutoSize = True
        Me.cbosfinfy.Location = New System.Drawing.Point(15, 14)
        Me.cbosfinfy.Name = "cbosfinfy"
        Me.cbosfinfy.Size = New System.Drawing.Size(43, 17)
        Me.cbosfinfy.TabIndex = 123
        Me.cbosfinfy.TabStop = True
        Me.cbosfinfy.Text = "Yes"
        Me.cbosfinfy.UseVisualStyleBackColor = True
        '
        'txtosfinf
        '
        Me.txtosfinf.Location = New System.Drawing.Point(418, 19)
        Me.txtosfinf.Name = "txtosfinf"
        Me.txtosfinf.Size = New System.Drawing.Size(198, 33)
        Me.txtosfinf.TabIndex = 125
        Me.txtosfinf.Text = ""
        '
        'cbosfinfp
        '
        Me.cbosfinfp.AutoSize = True
        Me.cbosfinfp.Location = New System.Drawing.Point(172, 26)
        Me.cbosfinfp.Name = "cbosfinfp"
        Me.cbosfinfp.Size = New System.Drawing.Size(63, 17)
        Me.cbosfinfp.TabIndex = 121
        Me.cbosfinfp.TabStop = True
        Me.cbosfinfp.Text = "Perianal"
        Me.cbosfinfp.UseVisualStyleBackColor = True
        '
        'cbosfinfi
        '
        Me.cbosfinfi.AutoSize = True
        Me.cbosfinfi.Location = New System.Drawing.Point(97, 26)
        Me.cbosfinfi.Name = "cbosfinfi"
        Me.cbosfinfi.Size = New System.Drawing.Size(69, 17)
        Me.cbosfinfi.TabIndex = 120
        Me.cbosfinfi.TabStop = True
        Me.cbosfinfi.Text = "Intra-anal"
        Me.cbosfinfi.UseVisualStyleBackColor = True
        '
        'cbosfinf
        '
        Me.cbosfinf.AutoSize = True
        Me.cbosfinf.Location = New System.Drawing.Point(6, 26)
        Me.cbosfinf.Name = "cbosfinf"
        Me.cbosfinf.Size = New System.Drawing.Size(67, 17)
        Me.cbosfinf.TabIndex = 119
        Me.cbosfinf.Text = "Infection"
        Me.cbosfinf.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.GroupBox37)
        Me.GroupBox23.Controls.Add(Me.txtosfin)
        Me.GroupBox23.Controls.Add(Me.cbosfinp)
        Me.GroupBox23.Controls.Add(Me.cbosfini)
        Me.GroupBox23.Controls.Add(Me.cbosfin)
        Me.GroupBox23.Location = New System.Drawing.Point(13, 168)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox23.TabIndex = 110
        Me.GroupBox23.TabStop = False
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.cbosfinn)
        Me.GroupBox37.Controls.Add(Me.cbosfiny)
        Me.GroupBox37.Location = New System.Drawing.Point(239, 16)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox37.TabIndex = 114
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "Tissue Reaction to Treatment?"
        '
        'cbosfinn
        '
        Me.cbosfinn.AutoSize = True
        Me.cbosfinn.Location = New System.Drawing.Point(90, 14)
        Me.cbosfinn.Name = "cbosfinn"
        Me.cbosfinn.Size = New System.Drawing.Size(39, 17)
        Me.cbosfinn.TabIndex = 116
        Me.cbosfinn.TabStop = True
        Me.cbosfinn.Text = "No"
        Me.cbosfinn.UseVisualStyleBackColor = True
        '
        'cbosfiny
        '
        Me.cbosfiny.AutoSize = True
        Me.cbosfiny.Location = New System.Drawing.Point(15, 14)
        Me.cbosfiny.Name = "cbosfiny"
        Me.cbosfiny.Size = New System.Drawing.Size(43, 17)
        Me.cbosfiny.TabIndex = 115
        Me.cbosfiny.TabStop = True
        Me.cbosfiny.Text = "Yes"
        Me.cbosfiny.UseVisualStyleBackColor = True
        '
        'txtosfin
        '
        Me.txtosfin.Location = New System.Drawing.Point(418, 19)
        Me.txtosfin.Name = "txtosfin"
        Me.txtosfin.Size = New System.Drawing.Size(196, 33)
        Me.txtosfin.TabIndex = 117
        Me.txtosfin.Text = ""
        '
        'cbosfinp
        '
        Me.cbosfinp.AutoSize = True
        Me.cbosfinp.Location = New System.Drawing.Point(172, 26)
        Me.cbosfinp.Name = "cbosfinp"
        Me.cbosfinp.Size = New System.Drawing.Size(63, 17)
        Me.cbosfinp.TabIndex = 113
        Me.cbosfinp.TabStop = True
        Me.cbosfinp.Text = "Perianal"
        Me.cbosfinp.UseVisualStyleBackColor = True
        '
        'cbosfini
        '
        Me.cbosfini.AutoSize = True
        Me.cbosfini.Location = New System.Drawing.Point(97, 26)
        Me.cbosfini.Name = "cbosfini"
        Me.cbosfini.Size = New System.Drawing.Size(69, 17)
        Me.cbosfini.TabIndex = 112
        Me.cbosfini.TabStop = True
        Me.cbosfini.Text = "Intra-anal"
        Me.cbosfini.UseVisualStyleBackColor = True
        '
        'cbosfin
        '
        Me.cbosfin.AutoSize = True
        Me.cbosfin.Location = New System.Drawing.Point(6, 26)
        Me.cbosfin.Name = "cbosfin"
        Me.cbosfin.Size = New System.Drawing.Size(73, 17)
        Me.cbosfin.TabIndex = 111
        Me.cbosfin.Text = "Induration"
        Me.cbosfin.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.GroupBox36)
        Me.GroupBox24.Controls.Add(Me.txtosfbl)
        Me.GroupBox24.Controls.Add(Me.cbosfblp)
        Me.GroupBox24.Controls.Add(Me.cbosfbli)
        Me.GroupBox24.Controls.Add(Me.cbosfbl)
        Me.GroupBox24.Location = New System.Drawing.Point(13, 108)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox24.TabIndex = 102
        Me.GroupBox24.TabStop = False
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.cbosfbln)
        Me.GroupBox36.Controls.Add(Me.cbosfbly)
        Me.GroupBox36.Location = New System.Drawing.Point(239, 16)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox36.TabIndex = 106
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Tissue Reaction to Treatment?"
        '
        'cbosfbln
        '
        Me.cbosfbln.AutoSize = True
        Me.cbosfbln.Location = New System.Drawing.Point(90, 14)
        Me.cbosfbln.Name = "cbosfbln"
        Me.cbosfbln.Size = New System.Drawing.Size(39, 17)
        Me.cbosfbln.TabIndex = 108
        Me.cbosfbln.TabStop = True
        Me.cbosfbln.Text = "No"
        Me.cbosfbln.UseVisualStyleBackColor = True
        '
        'cbosfbly
        '
        Me.cbosfbly.AutoSize = True
        Me.cbosfbly.Location = New System.Drawing.Point(15, 14)
        Me.cbosfbly.Name = "cbosfbly"
        Me.cbosfbly.Size = New System.Drawing.Size(43, 17)
        Me.cbosfbly.TabIndex = 107
        Me.cbosfbly.TabStop = True
        Me.cbosfbly.Text = "Yes"
        Me.cbosfbly.UseVisualStyleBackColor = True
        '
        'txtosfbl
        '
        Me.txtosfbl.Location = New System.Drawing.Point(418, 19)
        Me.txtosfbl.Name = "txtosfbl"
        Me.txtosfbl.Size = New System.Drawing.Size(196, 33)
        Me.txtosfbl.TabIndex = 109
        Me.txtosfbl.Text = ""
        '
        'cbosfblp
        '
        Me.cbosfblp.AutoSize = True
        Me.cbosfblp.Location = New System.Drawing.Point(172, 26)
        Me.cbosfblp.Name = "cbosfblp"
        Me.cbosfblp.Size = New System.Drawing.Size(63, 17)
        Me.cbosfblp.TabIndex = 105
        Me.cbosfblp.TabStop = True
        Me.cbosfblp.Text = "Perianal"
        Me.cbosfblp.UseVisualStyleBackColor = True
        '
        'cbosfbli
        '
        Me.cbosfbli.AutoSize = True
        Me.cbosfbli.Location = New System.Drawing.Point(97, 26)
        Me.cbosfbli.Name = "cbosfbli"
        Me.cbosfbli.Size = New System.Drawing.Size(69, 17)
        Me.cbosfbli.TabIndex = 104
        Me.cbosfbli.TabStop = True
        Me.cbosfbli.Text = "Intra-anal"
        Me.cbosfbli.UseVisualStyleBackColor = True
        '
        'cbosfbl
        '
        Me.cbosfbl.AutoSize = True
        Me.cbosfbl.Location = New System.Drawing.Point(6, 26)
        Me.cbosfbl.Name = "cbosfbl"
        Me.cbosfbl.Size = New System.Drawing.Size(67, 17)
        Me.cbosfbl.TabIndex = 103
        Me.cbosfbl.Text = "Bleeding"
        Me.cbosfbl.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.GroupBox35)
        Me.GroupBox25.Controls.Add(Me.txtosfer)
        Me.GroupBox25.Controls.Add(Me.cbosferp)
        Me.GroupBox25.Controls.Add(Me.cbosferi)
        Me.GroupBox25.Controls.Add(Me.cbosfer)
        Me.GroupBox25.Location = New System.Drawing.Point(13, 48)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox25.TabIndex = 94
        Me.GroupBox25.TabStop = False
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.cbosfern)
        Me.GroupBox35.Controls.Add(Me.cbosfery)
        Me.GroupBox35.Location = New System.Drawing.Point(241, 16)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox35.TabIndex = 98
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "Tissue Reaction to Treatment?"
        '
        'cbosfern
        '
        Me.cbosfern.AutoSize = True
        Me.cbosfern.Location = New System.Drawing.Point(90, 14)
        Me.cbosfern.Name = "cbosfern"
        Me.cbosfern.Size = New System.Drawing.Size(39, 17)
        Me.cbosfern.TabIndex = 100
        Me.cbosfern.TabStop = True
        Me.cbosfern.Text = "No"
        Me.cbosfern.UseVisualStyleBackColor = True
        '
        'cbosfery
        '
        Me.cbosfery.AutoSize = True
        Me.cbosfery.Location = New System.Drawing.Point(15, 14)
        Me.cbosfery.Name = "cbosfery"
        Me.cbosfery.Size = New System.Drawing.Size(43, 17)
        Me.cbosfery.TabIndex = 99
        Me.cbosfery.TabStop = True
        Me.cbosfery.Text = "Yes"
        Me.cbosfery.UseVisualStyleBackColor = True
        '
        'txtosfer
        '
        Me.txtosfer.Location = New System.Drawing.Point(418, 19)
        Me.txtosfer.Name = "txtosfer"
        Me.txtosfer.Size = New System.Drawing.Size(198, 33)
        Me.txtosfer.TabIndex = 101
        Me.txtosfer.Text = ""
        '
        'cbosferp
        '
        Me.cbosferp.AutoSize = True
        Me.cbosferp.Location = New System.Drawing.Point(172, 26)
        Me.cbosferp.Name = "cbosferp"
        Me.cbosferp.Size = New System.Drawing.Size(63, 17)
        Me.cbosferp.TabIndex = 97
        Me.cbosferp.TabStop = True
        Me.cbosferp.Text = "Perianal"
        Me.cbosferp.UseVisualStyleBackColor = True
        '
        'cbosferi
        '
        Me.cbosferi.AutoSize = True
        Me.cbosferi.Location = New System.Drawing.Point(97, 26)
        Me.cbosferi.Name = "cbosferi"
        Me.cbosferi.Size = New System.Drawing.Size(69, 17)
        Me.cbosferi.TabIndex = 96
        Me.cbosferi.TabStop = True
        Me.cbosferi.Text = "Intra-anal"
        Me.cbosferi.UseVisualStyleBackColor = True
        '
        'cbosfer
        '
        Me.cbosfer.AutoSize = True
        Me.cbosfer.Location = New System.Drawing.Point(6, 26)
        Me.cbosfer.Name = "cbosfer"
        Me.cbosfer.Size = New System.Drawing.Size(70, 17)
        Me.cbosfer.TabIndex = 95
        Me.cbosfer.Text = "Erythema"
        Me.cbosfer.UseVisualStyleBackColor = True
        '
        'rbosfn
        '
        Me.rbosfn.AutoSize = True
        Me.rbosfn.Location = New System.Drawing.Point(259, 19)
        Me.rbosfn.Name = "rbosfn"
        Me.rbosfn.Size = New System.Drawing.Size(39, 17)
        Me.rbosfn.TabIndex = 93
        Me.rbosfn.TabStop = True
        Me.rbosfn.Text = "No"
        Me.rbosfn.UseVisualStyleBackColor = True
        '
        'rbosfy
        '
        Me.rbosfy.AutoSize = True
        Me.rbosfy.Location = New System.Drawing.Point(19, 19)
        Me.rbosfy.Name = "rbosfy"
        Me.rbosfy.Size = New System.Drawing.Size(189, 17)
        Me.rbosfy.TabIndex = 92
        Me.rbosfy.TabStop = True
        Me.rbosfy.Text = "Yes   (If Yes, select findings below)"
        Me.rbosfy.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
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
        Me.GroupBox16.Location = New System.Drawing.Point(4, 1245)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(641, 176)
        Me.GroupBox16.TabIndex = 276
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "10. Was HRA exam adequate?"
        '
        'cbhraaoth
        '
        Me.cbhraaoth.AutoSize = True
        Me.cbhraaoth.Location = New System.Drawing.Point(391, 74)
        Me.cbhraaoth.Name = "cbhraaoth"
        Me.cbhraaoth.Size = New System.Drawing.Size(52, 17)
        Me.cbhraaoth.TabIndex = 88
        Me.cbhraaoth.Text = "Other"
        Me.cbhraaoth.UseVisualStyleBackColor = True
        '
        'cbhraapro
        '
        Me.cbhraapro.AutoSize = True
        Me.cbhraapro.Location = New System.Drawing.Point(391, 51)
        Me.cbhraapro.Name = "cbhraapro"
        Me.cbhraapro.Size = New System.Drawing.Size(75, 17)
        Me.cbhraapro.TabIndex = 84
        Me.cbhraapro.Text = "Prolapsing"
        Me.cbhraapro.UseVisualStyleBackColor = True
        '
        'cbhraable
        '
        Me.cbhraable.AutoSize = True
        Me.cbhraable.Location = New System.Drawing.Point(223, 74)
        Me.cbhraable.Name = "cbhraable"
        Me.cbhraable.Size = New System.Drawing.Size(67, 17)
        Me.cbhraable.TabIndex = 87
        Me.cbhraable.Text = "Bleeding"
        Me.cbhraable.UseVisualStyleBackColor = True
        '
        'cbhraaputt
        '
        Me.cbhraaputt.AutoSize = True
        Me.cbhraaputt.Location = New System.Drawing.Point(223, 51)
        Me.cbhraaputt.Name = "cbhraaputt"
        Me.cbhraaputt.Size = New System.Drawing.Size(134, 17)
        Me.cbhraaputt.TabIndex = 83
        Me.cbhraaputt.Text = "Pain/unable to tolerate"
        Me.cbhraaputt.UseVisualStyleBackColor = True
        '
        'cbhraasto
        '
        Me.cbhraasto.AutoSize = True
        Me.cbhraasto.Location = New System.Drawing.Point(125, 74)
        Me.cbhraasto.Name = "cbhraasto"
        Me.cbhraasto.Size = New System.Drawing.Size(50, 17)
        Me.cbhraasto.TabIndex = 86
        Me.cbhraasto.Text = "Stool"
        Me.cbhraasto.UseVisualStyleBackColor = True
        '
        'cbhraadif
        '
        Me.cbhraadif.AutoSize = True
        Me.cbhraadif.Location = New System.Drawing.Point(125, 51)
        Me.cbhraadif.Name = "cbhraadif"
        Me.cbhraadif.Size = New System.Drawing.Size(87, 17)
        Me.cbhraadif.TabIndex = 82
        Me.cbhraadif.Text = "Diffuse warts"
        Me.cbhraadif.UseVisualStyleBackColor = True
        '
        'cbhraahem
        '
        Me.cbhraahem.AutoSize = True
        Me.cbhraahem.Location = New System.Drawing.Point(9, 74)
        Me.cbhraahem.Name = "cbhraahem"
        Me.cbhraahem.Size = New System.Drawing.Size(85, 17)
        Me.cbhraahem.TabIndex = 85
        Me.cbhraahem.Text = "Hemorrhoids"
        Me.cbhraahem.UseVisualStyleBackColor = True
        '
        'cbhraasw
        '
        Me.cbhraasw.AutoSize = True
        Me.cbhraasw.Location = New System.Drawing.Point(9, 51)
        Me.cbhraasw.Name = "cbhraasw"
        Me.cbhraasw.Size = New System.Drawing.Size(65, 17)
        Me.cbhraasw.TabIndex = 81
        Me.cbhraasw.Text = "Swelling"
        Me.cbhraasw.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.txthraaoth)
        Me.GroupBox17.Location = New System.Drawing.Point(9, 106)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox17.TabIndex = 89
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "If Other, Specify"
        '
        'txthraaoth
        '
        Me.txthraaoth.Location = New System.Drawing.Point(6, 19)
        Me.txthraaoth.Name = "txthraaoth"
        Me.txthraaoth.Size = New System.Drawing.Size(614, 33)
        Me.txthraaoth.TabIndex = 90
        Me.txthraaoth.Text = ""
        '
        'rbhraan
        '
        Me.rbhraan.AutoSize = True
        Me.rbhraan.Location = New System.Drawing.Point(125, 19)
        Me.rbhraan.Name = "rbhraan"
        Me.rbhraan.Size = New System.Drawing.Size(133, 17)
        Me.rbhraan.TabIndex = 80
        Me.rbhraan.TabStop = True
        Me.rbhraan.Text = "No   (If No, select why)"
        Me.rbhraan.UseVisualStyleBackColor = True
        '
        'rbhraay
        '
        Me.rbhraay.AutoSize = True
        Me.rbhraay.Location = New System.Drawing.Point(9, 19)
        Me.rbhraay.Name = "rbhraay"
        Me.rbhraay.Size = New System.Drawing.Size(43, 17)
        Me.rbhraay.TabIndex = 79
        Me.rbhraay.TabStop = True
        Me.rbhraay.Text = "Yes"
        Me.rbhraay.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.btnLesions)
        Me.GroupBox15.Location = New System.Drawing.Point(4, 1184)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(641, 55)
        Me.GroupBox15.TabIndex = 275
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "9. Lesions / Cytology / Management Plan"
        '
        'btnLesions
        '
        Me.btnLesions.Location = New System.Drawing.Point(13, 19)
        Me.btnLesions.Name = "btnLesions"
        Me.btnLesions.Size = New System.Drawing.Size(622, 23)
        Me.btnLesions.TabIndex = 0
        Me.btnLesions.Text = "Lesions / Cytology / Management Plan"
        Me.btnLesions.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.rbhrapn)
        Me.GroupBox14.Controls.Add(Me.rbhrapy)
        Me.GroupBox14.Location = New System.Drawing.Point(4, 1130)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(641, 48)
        Me.GroupBox14.TabIndex = 274
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "8. Was HRA performed?"
        '
        'rbhrapn
        '
        Me.rbhrapn.AutoSize = True
        Me.rbhrapn.Location = New System.Drawing.Point(233, 19)
        Me.rbhrapn.Name = "rbhrapn"
        Me.rbhrapn.Size = New System.Drawing.Size(193, 17)
        Me.rbhrapn.TabIndex = 76
        Me.rbhrapn.TabStop = True
        Me.rbhrapn.Text = "No   (Complete 12-16 as applicable)"
        Me.rbhrapn.UseVisualStyleBackColor = True
        '
        'rbhrapy
        '
        Me.rbhrapy.AutoSize = True
        Me.rbhrapy.Location = New System.Drawing.Point(9, 19)
        Me.rbhrapy.Name = "rbhrapy"
        Me.rbhrapy.Size = New System.Drawing.Size(157, 17)
        Me.rbhrapy.TabIndex = 75
        Me.rbhrapy.TabStop = True
        Me.rbhrapy.Text = "Yes   (Complete rest of form)"
        Me.rbhrapy.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.rbinndnc)
        Me.GroupBox12.Controls.Add(Me.GroupBox13)
        Me.GroupBox12.Controls.Add(Me.rbinnn)
        Me.GroupBox12.Controls.Add(Me.rbinny)
        Me.GroupBox12.Location = New System.Drawing.Point(4, 820)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(641, 117)
        Me.GroupBox12.TabIndex = 272
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "7. Inguinal nodes normal?"
        '
        'rbinndnc
        '
        Me.rbinndnc.AutoSize = True
        Me.rbinndnc.Location = New System.Drawing.Point(233, 19)
        Me.rbinndnc.Name = "rbinndnc"
        Me.rbinndnc.Size = New System.Drawing.Size(112, 17)
        Me.rbinndnc.TabIndex = 60
        Me.rbinndnc.TabStop = True
        Me.rbinndnc.Text = "Data not collected"
        Me.rbinndnc.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.txtinnoth)
        Me.GroupBox13.Location = New System.Drawing.Point(9, 42)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox13.TabIndex = 61
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "If No, data not collected, or there were other significant findings, specifiy"
        '
        'txtinnoth
        '
        Me.txtinnoth.Location = New System.Drawing.Point(6, 19)
        Me.txtinnoth.Name = "txtinnoth"
        Me.txtinnoth.Size = New System.Drawing.Size(614, 33)
        Me.txtinnoth.TabIndex = 62
        Me.txtinnoth.Text = ""
        '
        'rbinnn
        '
        Me.rbinnn.AutoSize = True
        Me.rbinnn.Location = New System.Drawing.Point(125, 19)
        Me.rbinnn.Name = "rbinnn"
        Me.rbinnn.Size = New System.Drawing.Size(39, 17)
        Me.rbinnn.TabIndex = 59
        Me.rbinnn.TabStop = True
        Me.rbinnn.Text = "No"
        Me.rbinnn.UseVisualStyleBackColor = True
        '
        'rbinny
        '
        Me.rbinny.AutoSize = True
        Me.rbinny.Location = New System.Drawing.Point(9, 19)
        Me.rbinny.Name = "rbinny"
        Me.rbinny.Size = New System.Drawing.Size(43, 17)
        Me.rbinny.TabIndex = 58
        Me.rbinny.TabStop = True
        Me.rbinny.Text = "Yes"
        Me.rbinny.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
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
        Me.GroupBox9.Location = New System.Drawing.Point(4, 550)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(641, 264)
        Me.GroupBox9.TabIndex = 271
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "6. DARE normal"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txtdnfpod)
        Me.GroupBox11.Location = New System.Drawing.Point(9, 120)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox11.TabIndex = 53
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "If Focal pain on DARE, indicate location and describe abnormality"
        '
        'txtdnfpod
        '
        Me.txtdnfpod.Location = New System.Drawing.Point(6, 19)
        Me.txtdnfpod.Name = "txtdnfpod"
        Me.txtdnfpod.Size = New System.Drawing.Size(614, 33)
        Me.txtdnfpod.TabIndex = 54
        Me.txtdnfpod.Text = ""
        '
        'chdnfpod
        '
        Me.chdnfpod.AutoSize = True
        Me.chdnfpod.Location = New System.Drawing.Point(401, 51)
        Me.chdnfpod.Name = "chdnfpod"
        Me.chdnfpod.Size = New System.Drawing.Size(123, 17)
        Me.chdnfpod.TabIndex = 45
        Me.chdnfpod.Text = "Focal pain on DARE"
        Me.chdnfpod.UseVisualStyleBackColor = True
        '
        'chdnhm
        '
        Me.chdnhm.AutoSize = True
        Me.chdnhm.Location = New System.Drawing.Point(125, 97)
        Me.chdnhm.Name = "chdnhm"
        Me.chdnhm.Size = New System.Drawing.Size(76, 17)
        Me.chdnhm.TabIndex = 51
        Me.chdnhm.Text = "Hard mass"
        Me.chdnhm.UseVisualStyleBackColor = True
        '
        'chdngran
        '
        Me.chdngran.AutoSize = True
        Me.chdngran.Location = New System.Drawing.Point(9, 97)
        Me.chdngran.Name = "chdngran"
        Me.chdngran.Size = New System.Drawing.Size(76, 17)
        Me.chdngran.TabIndex = 50
        Me.chdngran.Text = "Granularity"
        Me.chdngran.UseVisualStyleBackColor = True
        '
        'rbdnna
        '
        Me.rbdnna.AutoSize = True
        Me.rbdnna.Location = New System.Drawing.Point(401, 19)
        Me.rbdnna.Name = "rbdnna"
        Me.rbdnna.Size = New System.Drawing.Size(45, 17)
        Me.rbdnna.TabIndex = 41
        Me.rbdnna.TabStop = True
        Me.rbdnna.Text = "N/A"
        Me.rbdnna.UseVisualStyleBackColor = True
        '
        'chdnother
        '
        Me.chdnother.AutoSize = True
        Me.chdnother.Location = New System.Drawing.Point(401, 74)
        Me.chdnother.Name = "chdnother"
        Me.chdnother.Size = New System.Drawing.Size(52, 17)
        Me.chdnother.TabIndex = 49
        Me.chdnother.Text = "Other"
        Me.chdnother.UseVisualStyleBackColor = True
        '
        'chdnpabn
        '
        Me.chdnpabn.AutoSize = True
        Me.chdnpabn.Location = New System.Drawing.Point(233, 97)
        Me.chdnpabn.Name = "chdnpabn"
        Me.chdnpabn.Size = New System.Drawing.Size(111, 17)
        Me.chdnpabn.TabIndex = 52
        Me.chdnpabn.Text = "Prostate abnormal"
        Me.chdnpabn.UseVisualStyleBackColor = True
        '
        'chdnsfc
        '
        Me.chdnsfc.AutoSize = True
        Me.chdnsfc.Location = New System.Drawing.Point(233, 74)
        Me.chdnsfc.Name = "chdnsfc"
        Me.chdnsfc.Size = New System.Drawing.Size(128, 17)
        Me.chdnsfc.TabIndex = 48
        Me.chdnsfc.Text = "Suspicious for cancer"
        Me.chdnsfc.UseVisualStyleBackColor = True
        '
        'chdnthick
        '
        Me.chdnthick.AutoSize = True
        Me.chdnthick.Location = New System.Drawing.Point(233, 51)
        Me.chdnthick.Name = "chdnthick"
        Me.chdnthick.Size = New System.Drawing.Size(79, 17)
        Me.chdnthick.TabIndex = 44
        Me.chdnthick.Text = "Thickening"
        Me.chdnthick.UseVisualStyleBackColor = True
        '
        'chdnulcfis
        '
        Me.chdnulcfis.AutoSize = True
        Me.chdnulcfis.Location = New System.Drawing.Point(125, 74)
        Me.chdnulcfis.Name = "chdnulcfis"
        Me.chdnulcfis.Size = New System.Drawing.Size(86, 17)
        Me.chdnulcfis.TabIndex = 47
        Me.chdnulcfis.Text = "Ulcer/fissure"
        Me.chdnulcfis.UseVisualStyleBackColor = True
        '
        'chdnwn
        '
        Me.chdnwn.AutoSize = True
        Me.chdnwn.Location = New System.Drawing.Point(125, 51)
        Me.chdnwn.Name = "chdnwn"
        Me.chdnwn.Size = New System.Drawing.Size(102, 17)
        Me.chdnwn.TabIndex = 43
        Me.chdnwn.Text = "Warty nodularity"
        Me.chdnwn.UseVisualStyleBackColor = True
        '
        'chdnindur
        '
        Me.chdnindur.AutoSize = True
        Me.chdnindur.Location = New System.Drawing.Point(9, 74)
        Me.chdnindur.Name = "chdnindur"
        Me.chdnindur.Size = New System.Drawing.Size(73, 17)
        Me.chdnindur.TabIndex = 46
        Me.chdnindur.Text = "Induration"
        Me.chdnindur.UseVisualStyleBackColor = True
        '
        'chdnap
        '
        Me.chdnap.AutoSize = True
        Me.chdnap.Location = New System.Drawing.Point(9, 51)
        Me.chdnap.Name = "chdnap"
        Me.chdnap.Size = New System.Drawing.Size(81, 17)
        Me.chdnap.TabIndex = 42
        Me.chdnap.Text = "Anal Papilla"
        Me.chdnap.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.txtdnother)
        Me.GroupBox10.Location = New System.Drawing.Point(9, 190)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox10.TabIndex = 55
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "If Other, Specify"
        '
        'txtdnother
        '
        Me.txtdnother.Location = New System.Drawing.Point(6, 19)
        Me.txtdnother.Name = "txtdnother"
        Me.txtdnother.Size = New System.Drawing.Size(614, 33)
        Me.txtdnother.TabIndex = 56
        Me.txtdnother.Text = ""
        '
        'rbdnn
        '
        Me.rbdnn.AutoSize = True
        Me.rbdnn.Location = New System.Drawing.Point(125, 19)
        Me.rbdnn.Name = "rbdnn"
        Me.rbdnn.Size = New System.Drawing.Size(232, 17)
        Me.rbdnn.TabIndex = 40
        Me.rbdnn.TabStop = True
        Me.rbdnn.Text = "No   (If No, select applicable findings below)"
        Me.rbdnn.UseVisualStyleBackColor = True
        '
        'rbdny
        '
        Me.rbdny.AutoSize = True
        Me.rbdny.Location = New System.Drawing.Point(9, 19)
        Me.rbdny.Name = "rbdny"
        Me.rbdny.Size = New System.Drawing.Size(43, 17)
        Me.rbdny.TabIndex = 39
        Me.rbdny.TabStop = True
        Me.rbdny.Text = "Yes"
        Me.rbdny.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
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
        Me.GroupBox7.Location = New System.Drawing.Point(4, 368)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(641, 176)
        Me.GroupBox7.TabIndex = 270
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "5. Anal symptoms present?"
        '
        'rbaspna
        '
        Me.rbaspna.AutoSize = True
        Me.rbaspna.Location = New System.Drawing.Point(321, 19)
        Me.rbaspna.Name = "rbaspna"
        Me.rbaspna.Size = New System.Drawing.Size(45, 17)
        Me.rbaspna.TabIndex = 27
        Me.rbaspna.TabStop = True
        Me.rbaspna.Text = "N/A"
        Me.rbaspna.UseVisualStyleBackColor = True
        '
        'chaspother
        '
        Me.chaspother.AutoSize = True
        Me.chaspother.Location = New System.Drawing.Point(391, 74)
        Me.chaspother.Name = "chaspother"
        Me.chaspother.Size = New System.Drawing.Size(52, 17)
        Me.chaspother.TabIndex = 35
        Me.chaspother.Text = "Other"
        Me.chaspother.UseVisualStyleBackColor = True
        '
        'chasppdras
        '
        Me.chasppdras.AutoSize = True
        Me.chasppdras.Location = New System.Drawing.Point(391, 51)
        Me.chasppdras.Name = "chasppdras"
        Me.chasppdras.Size = New System.Drawing.Size(168, 17)
        Me.chasppdras.TabIndex = 31
        Me.chasppdras.Text = "Pain during receptive anal sex"
        Me.chasppdras.UseVisualStyleBackColor = True
        '
        'chasppdbm
        '
        Me.chasppdbm.AutoSize = True
        Me.chasppdbm.Location = New System.Drawing.Point(223, 74)
        Me.chasppdbm.Name = "chasppdbm"
        Me.chasppdbm.Size = New System.Drawing.Size(162, 17)
        Me.chasppdbm.TabIndex = 34
        Me.chasppdbm.Text = "Pain during bowel movement"
        Me.chasppdbm.UseVisualStyleBackColor = True
        '
        'chasplure
        '
        Me.chasplure.AutoSize = True
        Me.chasplure.Location = New System.Drawing.Point(223, 51)
        Me.chasplure.Name = "chasplure"
        Me.chasplure.Size = New System.Drawing.Size(94, 17)
        Me.chasplure.TabIndex = 30
        Me.chasplure.Text = "Lump reported"
        Me.chasplure.UseVisualStyleBackColor = True
        '
        'chaspbleed
        '
        Me.chaspbleed.AutoSize = True
        Me.chaspbleed.Location = New System.Drawing.Point(125, 74)
        Me.chaspbleed.Name = "chaspbleed"
        Me.chaspbleed.Size = New System.Drawing.Size(67, 17)
        Me.chaspbleed.TabIndex = 33
        Me.chaspbleed.Text = "Bleeding"
        Me.chaspbleed.UseVisualStyleBackColor = True
        '
        'chaspitch
        '
        Me.chaspitch.AutoSize = True
        Me.chaspitch.Location = New System.Drawing.Point(125, 51)
        Me.chaspitch.Name = "chaspitch"
        Me.chaspitch.Size = New System.Drawing.Size(58, 17)
        Me.chaspitch.TabIndex = 29
        Me.chaspitch.Text = "Itching"
        Me.chaspitch.UseVisualStyleBackColor = True
        '
        'chaspirrit
        '
        Me.chaspirrit.AutoSize = True
        Me.chaspirrit.Location = New System.Drawing.Point(9, 74)
        Me.chaspirrit.Name = "chaspirrit"
        Me.chaspirrit.Size = New System.Drawing.Size(63, 17)
        Me.chaspirrit.TabIndex = 32
        Me.chaspirrit.Text = "Irritation"
        Me.chaspirrit.UseVisualStyleBackColor = True
        '
        'chasppord
        '
        Me.chasppord.AutoSize = True
        Me.chasppord.Location = New System.Drawing.Point(9, 51)
        Me.chasppord.Name = "chasppord"
        Me.chasppord.Size = New System.Drawing.Size(110, 17)
        Me.chasppord.TabIndex = 28
        Me.chasppord.Text = "Pain or discomfort"
        Me.chasppord.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtaspoth)
        Me.GroupBox8.Location = New System.Drawing.Point(9, 106)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox8.TabIndex = 36
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "If Other, Specify"
        '
        'txtaspoth
        '
        Me.txtaspoth.Location = New System.Drawing.Point(6, 19)
        Me.txtaspoth.Name = "txtaspoth"
        Me.txtaspoth.Size = New System.Drawing.Size(614, 33)
        Me.txtaspoth.TabIndex = 37
        Me.txtaspoth.Text = ""
        '
        'rbaspn
        '
        Me.rbaspn.AutoSize = True
        Me.rbaspn.Location = New System.Drawing.Point(223, 19)
        Me.rbaspn.Name = "rbaspn"
        Me.rbaspn.Size = New System.Drawing.Size(39, 17)
        Me.rbaspn.TabIndex = 26
        Me.rbaspn.TabStop = True
        Me.rbaspn.Text = "No"
        Me.rbaspn.UseVisualStyleBackColor = True
        '
        'rbaspy
        '
        Me.rbaspy.AutoSize = True
        Me.rbaspy.Location = New System.Drawing.Point(9, 19)
        Me.rbaspy.Name = "rbaspy"
        Me.rbaspy.Size = New System.Drawing.Size(199, 17)
        Me.rbaspy.TabIndex = 25
        Me.rbaspy.TabStop = True
        Me.rbaspy.Text = "Yes   (If Yes, select symptoms below)"
        Me.rbaspy.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbrhpvvn)
        Me.GroupBox4.Controls.Add(Me.rbrhpvvy)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 314)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(641, 48)
        Me.GroupBox4.TabIndex = 269
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "4. Did the participant receive a HPV vaccine since the last visit?"
        '
        'rbrhpvvn
        '
        Me.rbrhpvvn.AutoSize = True
        Me.rbrhpvvn.Location = New System.Drawing.Point(431, 19)
        Me.rbrhpvvn.Name = "rbrhpvvn"
        Me.rbrhpvvn.Size = New System.Drawing.Size(39, 17)
        Me.rbrhpvvn.TabIndex = 23
        Me.rbrhpvvn.TabStop = True
        Me.rbrhpvvn.Text = "No"
        Me.rbrhpvvn.UseVisualStyleBackColor = True
        '
        'rbrhpvvy
        '
        Me.rbrhpvvy.AutoSize = True
        Me.rbrhpvvy.Location = New System.Drawing.Point(9, 19)
        Me.rbrhpvvy.Name = "rbrhpvvy"
        Me.rbrhpvvy.Size = New System.Drawing.Size(387, 17)
        Me.rbrhpvvy.TabIndex = 22
        Me.rbrhpvvy.TabStop = True
        Me.rbrhpvvy.Text = "Yes   (If Yes, report on the Concomitant Medications Form in AdvantageEDC)"
        Me.rbrhpvvy.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbrtyhsiln)
        Me.GroupBox3.Controls.Add(Me.rbrtyhsily)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 260)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(641, 48)
        Me.GroupBox3.TabIndex = 268
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "3. Did the participant receive treatment for anal HSIL outside of the study protoc" & _
    "ol since the prior visit?"
        '
        'rbrtyhsiln
        '
        Me.rbrtyhsiln.AutoSize = True
        Me.rbrtyhsiln.Location = New System.Drawing.Point(431, 19)
        Me.rbrtyhsiln.Name = "rbrtyhsiln"
        Me.rbrtyhsiln.Size = New System.Drawing.Size(39, 17)
        Me.rbrtyhsiln.TabIndex = 20
        Me.rbrtyhsiln.TabStop = True
        Me.rbrtyhsiln.Text = "No"
        Me.rbrtyhsiln.UseVisualStyleBackColor = True
        '
        'rbrtyhsily
        '
        Me.rbrtyhsily.AutoSize = True
        Me.rbrtyhsily.Location = New System.Drawing.Point(9, 19)
        Me.rbrtyhsily.Name = "rbrtyhsily"
        Me.rbrtyhsily.Size = New System.Drawing.Size(316, 17)
        Me.rbrtyhsily.TabIndex = 19
        Me.rbrtyhsily.TabStop = True
        Me.rbrtyhsily.Text = "Yes   (If Yes, report on HSIL Therapy Form in AdvantageEDC)"
        Me.rbrtyhsily.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.rbrtnhsiln)
        Me.GroupBox1.Controls.Add(Me.rbrtnhsily)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 140)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(641, 114)
        Me.GroupBox1.TabIndex = 267
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "2. Did participant receive treatment for any type of non-HSIL HPV related anal dis" & _
    "ease outside of the protocol since prior visit?"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtrtnhsil)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 42)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(626, 64)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "If Yes, describe"
        '
        'txtrtnhsil
        '
        Me.txtrtnhsil.Location = New System.Drawing.Point(6, 19)
        Me.txtrtnhsil.Name = "txtrtnhsil"
        Me.txtrtnhsil.Size = New System.Drawing.Size(614, 33)
        Me.txtrtnhsil.TabIndex = 17
        Me.txtrtnhsil.Text = ""
        '
        'rbrtnhsiln
        '
        Me.rbrtnhsiln.AutoSize = True
        Me.rbrtnhsiln.Location = New System.Drawing.Point(125, 19)
        Me.rbrtnhsiln.Name = "rbrtnhsiln"
        Me.rbrtnhsiln.Size = New System.Drawing.Size(39, 17)
        Me.rbrtnhsiln.TabIndex = 15
        Me.rbrtnhsiln.TabStop = True
        Me.rbrtnhsiln.Text = "No"
        Me.rbrtnhsiln.UseVisualStyleBackColor = True
        '
        'rbrtnhsily
        '
        Me.rbrtnhsily.AutoSize = True
        Me.rbrtnhsily.Location = New System.Drawing.Point(9, 19)
        Me.rbrtnhsily.Name = "rbrtnhsily"
        Me.rbrtnhsily.Size = New System.Drawing.Size(43, 17)
        Me.rbrtnhsily.TabIndex = 14
        Me.rbrtnhsily.TabStop = True
        Me.rbrtnhsily.Text = "Yes"
        Me.rbrtnhsily.UseVisualStyleBackColor = True
        '
        'frmASFORMIVTFTA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 691)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancelTop)
        Me.Controls.Add(Me.btnOKTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmASFORMIVTFTA"
        Me.Text = "Interim Visit Topical Follow-Up - Treatment Arm"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox69.ResumeLayout(False)
        Me.GroupBox69.PerformLayout()
        Me.GroupBox66.ResumeLayout(False)
        Me.GroupBox50.ResumeLayout(False)
        Me.GroupBox65.ResumeLayout(False)
        Me.GroupBox65.PerformLayout()
        Me.GroupBox64.ResumeLayout(False)
        Me.GroupBox64.PerformLayout()
        Me.GroupBox63.ResumeLayout(False)
        Me.GroupBox62.ResumeLayout(False)
        Me.GroupBox62.PerformLayout()
        Me.GroupBox61.ResumeLayout(False)
        Me.GroupBox61.PerformLayout()
        Me.GroupBox60.ResumeLayout(False)
        Me.GroupBox60.PerformLayout()
        Me.GroupBox59.ResumeLayout(False)
        Me.GroupBox59.PerformLayout()
        Me.GroupBox58.ResumeLayout(False)
        Me.GroupBox58.PerformLayout()
        Me.GroupBox57.ResumeLayout(False)
        Me.GroupBox57.PerformLayout()
        Me.GroupBox56.ResumeLayout(False)
        Me.GroupBox56.PerformLayout()
        Me.GroupBox55.ResumeLayout(False)
        Me.GroupBox55.PerformLayout()
        Me.GroupBox72.ResumeLayout(False)
        Me.GroupBox54.ResumeLayout(False)
        Me.GroupBox53.ResumeLayout(False)
        Me.GroupBox52.ResumeLayout(False)
        Me.GroupBox52.PerformLayout()
        Me.GroupBox51.ResumeLayout(False)
        Me.GroupBox51.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox70.ResumeLayout(False)
        Me.GroupBox70.PerformLayout()
        Me.GroupBox71.ResumeLayout(False)
        Me.GroupBox71.PerformLayout()
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox44.PerformLayout()
        Me.GroupBox45.ResumeLayout(False)
        Me.GroupBox45.PerformLayout()
        Me.GroupBox46.ResumeLayout(False)
        Me.GroupBox46.PerformLayout()
        Me.GroupBox47.ResumeLayout(False)
        Me.GroupBox47.PerformLayout()
        Me.GroupBox48.ResumeLayout(False)
        Me.GroupBox48.PerformLayout()
        Me.GroupBox49.ResumeLayout(False)
        Me.GroupBox49.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox42.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBox39.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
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
