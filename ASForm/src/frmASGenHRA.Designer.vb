Partial Class frmASGenHRA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmASGenHRA))
        Me.btnCancelTop = New System.Windows.Forms.Button()
        Me.btnOKTop = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox7 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox4 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.ComboBox29 = New System.Windows.Forms.ComboBox()
        Me.ComboBox30 = New System.Windows.Forms.ComboBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.ComboBox31 = New System.Windows.Forms.ComboBox()
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.txtosigcfbl = New System.Windows.Forms.RichTextBox()
        Me.rbosigcfblp = New System.Windows.Forms.RadioButton()
        Me.rbosigcfbli = New System.Windows.Forms.RadioButton()
        Me.cbosigcfbl = New System.Windows.Forms.CheckBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.txtosigcfothd = New System.Windows.Forms.RichTextBox()
        Me.rbosigcfothp = New System.Windows.Forms.RadioButton()
        Me.rbosigcfothi = New System.Windows.Forms.RadioButton()
        Me.cbosigcfoth = New System.Windows.Forms.CheckBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.txtosigcfexcd = New System.Windows.Forms.RichTextBox()
        Me.rbosigcfexcp = New System.Windows.Forms.RadioButton()
        Me.rbosigcfexci = New System.Windows.Forms.RadioButton()
        Me.cbosigcfexc = New System.Windows.Forms.CheckBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.txtosigcfhsvd = New System.Windows.Forms.RichTextBox()
        Me.rbosigcfhsvp = New System.Windows.Forms.RadioButton()
        Me.rbosigcfhsvi = New System.Windows.Forms.RadioButton()
        Me.cbosigcfhsv = New System.Windows.Forms.CheckBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.txtosigcfscrd = New System.Windows.Forms.RichTextBox()
        Me.rbosigcfscrp = New System.Windows.Forms.RadioButton()
        Me.rbosigcfscri = New System.Windows.Forms.RadioButton()
        Me.cbosigcfscr = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.txtosigcffstd = New System.Windows.Forms.RichTextBox()
        Me.rbosigcffstp = New System.Windows.Forms.RadioButton()
        Me.rbosigcffsti = New System.Windows.Forms.RadioButton()
        Me.cbosigcffst = New System.Windows.Forms.CheckBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.txtosigcffisd = New System.Windows.Forms.RichTextBox()
        Me.rbosigcffisp = New System.Windows.Forms.RadioButton()
        Me.rbosigcffisi = New System.Windows.Forms.RadioButton()
        Me.cbosigcffis = New System.Windows.Forms.CheckBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.txtosigcfhemd = New System.Windows.Forms.RichTextBox()
        Me.rbosigcfhemp = New System.Windows.Forms.RadioButton()
        Me.rbosigcfhemi = New System.Windows.Forms.RadioButton()
        Me.cbosigcfhem = New System.Windows.Forms.CheckBox()
        Me.rbosigcfno = New System.Windows.Forms.RadioButton()
        Me.rbosigcfyes = New System.Windows.Forms.RadioButton()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.rbhraadno = New System.Windows.Forms.RadioButton()
        Me.rbhraadyes = New System.Windows.Forms.RadioButton()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.txthraadother = New System.Windows.Forms.RichTextBox()
        Me.cbhraadprola = New System.Windows.Forms.CheckBox()
        Me.cbhraadbleed = New System.Windows.Forms.CheckBox()
        Me.cbhraadstool = New System.Windows.Forms.CheckBox()
        Me.cbhraaddiffu = New System.Windows.Forms.CheckBox()
        Me.cbhraadpaint = New System.Windows.Forms.CheckBox()
        Me.cbhraadhemor = New System.Windows.Forms.CheckBox()
        Me.cbhraadswell = New System.Windows.Forms.CheckBox()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.rbingnndnc = New System.Windows.Forms.RadioButton()
        Me.rbingnnno = New System.Windows.Forms.RadioButton()
        Me.rbingnnyes = New System.Windows.Forms.RadioButton()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.txtingnnspeci = New System.Windows.Forms.RichTextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbdarenrmlna = New System.Windows.Forms.RadioButton()
        Me.rbdarenrmlno = New System.Windows.Forms.RadioButton()
        Me.rbdarenrmlye = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtdaredescri = New System.Windows.Forms.RichTextBox()
        Me.cbdaresuspca = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.txtdareother = New System.Windows.Forms.RichTextBox()
        Me.cbdarehardma = New System.Windows.Forms.CheckBox()
        Me.cbdareulcer = New System.Windows.Forms.CheckBox()
        Me.cbdareindura = New System.Windows.Forms.CheckBox()
        Me.cbdarethicke = New System.Windows.Forms.CheckBox()
        Me.cbdaregranul = New System.Windows.Forms.CheckBox()
        Me.cbdarewarty = New System.Windows.Forms.CheckBox()
        Me.cbdareanalpa = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtresprosspe = New System.Windows.Forms.RichTextBox()
        Me.rbresprosabs = New System.Windows.Forms.RadioButton()
        Me.rbresprosina = New System.Windows.Forms.RadioButton()
        Me.rbresprosabn = New System.Windows.Forms.RadioButton()
        Me.rbresprosnor = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.txtaspother = New System.Windows.Forms.RichTextBox()
        Me.cbasppainras = New System.Windows.Forms.CheckBox()
        Me.cbasppainbow = New System.Windows.Forms.CheckBox()
        Me.cbasplumprep = New System.Windows.Forms.CheckBox()
        Me.cbaspbleedin = New System.Windows.Forms.CheckBox()
        Me.cbaspitching = New System.Windows.Forms.CheckBox()
        Me.cbaspirritat = New System.Windows.Forms.CheckBox()
        Me.cbasppainord = New System.Windows.Forms.CheckBox()
        Me.rbaspna = New System.Windows.Forms.RadioButton()
        Me.rbaspno = New System.Windows.Forms.RadioButton()
        Me.rbaspyes = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox8 = New System.Windows.Forms.RichTextBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddlExaminer1 = New System.Windows.Forms.ComboBox()
        Me.mtxtdate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtstudyid = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelTop
        '
        Me.btnCancelTop.Location = New System.Drawing.Point(15, 12)
        Me.btnCancelTop.Name = "btnCancelTop"
        Me.btnCancelTop.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelTop.TabIndex = 97
        Me.btnCancelTop.Text = "Cancel"
        Me.btnCancelTop.UseVisualStyleBackColor = True
        '
        'btnOKTop
        '
        Me.btnOKTop.Location = New System.Drawing.Point(581, 12)
        Me.btnOKTop.Name = "btnOKTop"
        Me.btnOKTop.Size = New System.Drawing.Size(75, 23)
        Me.btnOKTop.TabIndex = 96
        Me.btnOKTop.Text = "OK"
        Me.btnOKTop.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox36)
        Me.Panel1.Controls.Add(Me.GroupBox31)
        Me.Panel1.Controls.Add(Me.GroupBox29)
        Me.Panel1.Controls.Add(Me.GroupBox24)
        Me.Panel1.Controls.Add(Me.GroupBox11)
        Me.Panel1.Controls.Add(Me.GroupBox26)
        Me.Panel1.Controls.Add(Me.GroupBox22)
        Me.Panel1.Controls.Add(Me.GroupBox37)
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox27)
        Me.Panel1.Controls.Add(Me.GroupBox30)
        Me.Panel1.Location = New System.Drawing.Point(12, 41)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(667, 638)
        Me.Panel1.TabIndex = 98
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox33)
        Me.GroupBox3.Controls.Add(Me.GroupBox20)
        Me.GroupBox3.Controls.Add(Me.RadioButton7)
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 245)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(641, 218)
        Me.GroupBox3.TabIndex = 147
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Patient Information"
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.CheckBox5)
        Me.GroupBox33.Controls.Add(Me.CheckBox4)
        Me.GroupBox33.Controls.Add(Me.ComboBox24)
        Me.GroupBox33.Controls.Add(Me.CheckBox3)
        Me.GroupBox33.Controls.Add(Me.ComboBox23)
        Me.GroupBox33.Controls.Add(Me.CheckBox2)
        Me.GroupBox33.Controls.Add(Me.ComboBox22)
        Me.GroupBox33.Controls.Add(Me.CheckBox1)
        Me.GroupBox33.Location = New System.Drawing.Point(9, 42)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(626, 100)
        Me.GroupBox33.TabIndex = 80
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Referred Reason"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(381, 46)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox5.TabIndex = 84
        Me.CheckBox5.Text = "Screening"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(381, 17)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox4.TabIndex = 83
        Me.CheckBox4.Text = "Condyloma"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'ComboBox24
        '
        Me.ComboBox24.FormattingEnabled = True
        Me.ComboBox24.Location = New System.Drawing.Point(128, 71)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox24.TabIndex = 82
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(10, 73)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox3.TabIndex = 81
        Me.CheckBox3.Text = "Cancer"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'ComboBox23
        '
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Location = New System.Drawing.Point(128, 44)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox23.TabIndex = 80
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(10, 46)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox2.TabIndex = 79
        Me.CheckBox2.Text = "Symptoms"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'ComboBox22
        '
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.Location = New System.Drawing.Point(128, 17)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox22.TabIndex = 78
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(10, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(113, 17)
        Me.CheckBox1.TabIndex = 77
        Me.CheckBox1.Text = "Abnormal Cytology"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.RichTextBox2)
        Me.GroupBox20.Location = New System.Drawing.Point(9, 148)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(626, 62)
        Me.GroupBox20.TabIndex = 79
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Additional Information"
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(6, 19)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(614, 33)
        Me.RichTextBox2.TabIndex = 66
        Me.RichTextBox2.Text = ""
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(219, 19)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(73, 17)
        Me.RadioButton7.TabIndex = 2
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "Treatment"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(109, 19)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(67, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Followup"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(13, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(83, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "New Patient"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.RichTextBox7)
        Me.GroupBox36.Location = New System.Drawing.Point(3, 3032)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(641, 57)
        Me.GroupBox36.TabIndex = 146
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Other information"
        '
        'RichTextBox7
        '
        Me.RichTextBox7.Location = New System.Drawing.Point(13, 19)
        Me.RichTextBox7.Name = "RichTextBox7"
        Me.RichTextBox7.Size = New System.Drawing.Size(614, 33)
        Me.RichTextBox7.TabIndex = 12
        Me.RichTextBox7.Text = ""
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.GroupBox21)
        Me.GroupBox31.Controls.Add(Me.GroupBox32)
        Me.GroupBox31.Controls.Add(Me.CheckBox16)
        Me.GroupBox31.Controls.Add(Me.CheckBox15)
        Me.GroupBox31.Controls.Add(Me.CheckBox9)
        Me.GroupBox31.Controls.Add(Me.ComboBox29)
        Me.GroupBox31.Controls.Add(Me.ComboBox30)
        Me.GroupBox31.Controls.Add(Me.CheckBox13)
        Me.GroupBox31.Controls.Add(Me.CheckBox14)
        Me.GroupBox31.Location = New System.Drawing.Point(3, 2791)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(641, 235)
        Me.GroupBox31.TabIndex = 143
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Orders"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.RichTextBox4)
        Me.GroupBox21.Location = New System.Drawing.Point(9, 163)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(622, 62)
        Me.GroupBox21.TabIndex = 146
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Additional Information"
        '
        'RichTextBox4
        '
        Me.RichTextBox4.Location = New System.Drawing.Point(6, 19)
        Me.RichTextBox4.Name = "RichTextBox4"
        Me.RichTextBox4.Size = New System.Drawing.Size(610, 33)
        Me.RichTextBox4.TabIndex = 66
        Me.RichTextBox4.Text = ""
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.CheckBox23)
        Me.GroupBox32.Controls.Add(Me.CheckBox22)
        Me.GroupBox32.Controls.Add(Me.CheckBox21)
        Me.GroupBox32.Controls.Add(Me.CheckBox20)
        Me.GroupBox32.Controls.Add(Me.CheckBox19)
        Me.GroupBox32.Controls.Add(Me.CheckBox18)
        Me.GroupBox32.Controls.Add(Me.CheckBox17)
        Me.GroupBox32.Location = New System.Drawing.Point(315, 19)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(316, 138)
        Me.GroupBox32.TabIndex = 145
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "STI cultures"
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Location = New System.Drawing.Point(106, 42)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox23.TabIndex = 97
        Me.CheckBox23.Text = "HPV"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(106, 19)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(96, 17)
        Me.CheckBox22.TabIndex = 96
        Me.CheckBox22.Text = "Trichomoniasis"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(8, 109)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox21.TabIndex = 95
        Me.CheckBox21.Text = "Syphilis"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(8, 86)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox20.TabIndex = 94
        Me.CheckBox20.Text = "Genital herpes"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(8, 63)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(44, 17)
        Me.CheckBox19.TabIndex = 93
        Me.CheckBox19.Text = "HIV"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(8, 42)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox18.TabIndex = 92
        Me.CheckBox18.Text = "Gonorrhea"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(8, 19)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox17.TabIndex = 91
        Me.CheckBox17.Text = "Chlamydia"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(13, 82)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(69, 17)
        Me.CheckBox16.TabIndex = 92
        Me.CheckBox16.Text = "Histology"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(13, 55)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox15.TabIndex = 91
        Me.CheckBox15.Text = "HPV Test"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(13, 28)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox9.TabIndex = 90
        Me.CheckBox9.Text = "Cytology"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'ComboBox29
        '
        Me.ComboBox29.FormattingEnabled = True
        Me.ComboBox29.Location = New System.Drawing.Point(142, 134)
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox29.TabIndex = 89
        '
        'ComboBox30
        '
        Me.ComboBox30.FormattingEnabled = True
        Me.ComboBox30.Location = New System.Drawing.Point(142, 107)
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox30.TabIndex = 88
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(13, 136)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(121, 17)
        Me.CheckBox13.TabIndex = 87
        Me.CheckBox13.Text = "Referral to specialist"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(13, 109)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox14.TabIndex = 86
        Me.CheckBox14.Text = "Imaging"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.ComboBox31)
        Me.GroupBox29.Controls.Add(Me.RichTextBox3)
        Me.GroupBox29.Location = New System.Drawing.Point(3, 2641)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(641, 144)
        Me.GroupBox29.TabIndex = 142
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Summary clinical impression"
        '
        'ComboBox31
        '
        Me.ComboBox31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox31.FormattingEnabled = True
        Me.ComboBox31.Location = New System.Drawing.Point(9, 19)
        Me.ComboBox31.Name = "ComboBox31"
        Me.ComboBox31.Size = New System.Drawing.Size(620, 21)
        Me.ComboBox31.TabIndex = 13
        '
        'RichTextBox3
        '
        Me.RichTextBox3.Location = New System.Drawing.Point(9, 46)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(620, 90)
        Me.RichTextBox3.TabIndex = 12
        Me.RichTextBox3.Text = ""
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.GroupBox12)
        Me.GroupBox24.Controls.Add(Me.TextBox8)
        Me.GroupBox24.Controls.Add(Me.TextBox9)
        Me.GroupBox24.Controls.Add(Me.TextBox10)
        Me.GroupBox24.Controls.Add(Me.TextBox11)
        Me.GroupBox24.Controls.Add(Me.TextBox12)
        Me.GroupBox24.Controls.Add(Me.ComboBox12)
        Me.GroupBox24.Controls.Add(Me.ComboBox13)
        Me.GroupBox24.Controls.Add(Me.ComboBox14)
        Me.GroupBox24.Controls.Add(Me.ComboBox15)
        Me.GroupBox24.Controls.Add(Me.ComboBox16)
        Me.GroupBox24.Controls.Add(Me.ComboBox17)
        Me.GroupBox24.Controls.Add(Me.ComboBox18)
        Me.GroupBox24.Controls.Add(Me.ComboBox19)
        Me.GroupBox24.Controls.Add(Me.ComboBox20)
        Me.GroupBox24.Controls.Add(Me.ComboBox21)
        Me.GroupBox24.Controls.Add(Me.Label15)
        Me.GroupBox24.Controls.Add(Me.Label16)
        Me.GroupBox24.Controls.Add(Me.Label17)
        Me.GroupBox24.Controls.Add(Me.Label18)
        Me.GroupBox24.Controls.Add(Me.Label19)
        Me.GroupBox24.Controls.Add(Me.Label20)
        Me.GroupBox24.Controls.Add(Me.Label21)
        Me.GroupBox24.Controls.Add(Me.Label22)
        Me.GroupBox24.Controls.Add(Me.Label14)
        Me.GroupBox24.Controls.Add(Me.Label3)
        Me.GroupBox24.Controls.Add(Me.TextBox7)
        Me.GroupBox24.Controls.Add(Me.TextBox5)
        Me.GroupBox24.Controls.Add(Me.TextBox6)
        Me.GroupBox24.Controls.Add(Me.TextBox4)
        Me.GroupBox24.Controls.Add(Me.TextBox3)
        Me.GroupBox24.Controls.Add(Me.ComboBox10)
        Me.GroupBox24.Controls.Add(Me.ComboBox11)
        Me.GroupBox24.Controls.Add(Me.ComboBox6)
        Me.GroupBox24.Controls.Add(Me.ComboBox7)
        Me.GroupBox24.Controls.Add(Me.ComboBox8)
        Me.GroupBox24.Controls.Add(Me.ComboBox9)
        Me.GroupBox24.Controls.Add(Me.ComboBox4)
        Me.GroupBox24.Controls.Add(Me.ComboBox5)
        Me.GroupBox24.Controls.Add(Me.ComboBox3)
        Me.GroupBox24.Controls.Add(Me.ComboBox2)
        Me.GroupBox24.Controls.Add(Me.Label13)
        Me.GroupBox24.Controls.Add(Me.Label12)
        Me.GroupBox24.Controls.Add(Me.Label11)
        Me.GroupBox24.Controls.Add(Me.Label10)
        Me.GroupBox24.Controls.Add(Me.Label9)
        Me.GroupBox24.Controls.Add(Me.Label8)
        Me.GroupBox24.Controls.Add(Me.Label7)
        Me.GroupBox24.Controls.Add(Me.Label2)
        Me.GroupBox24.Location = New System.Drawing.Point(3, 2165)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(641, 470)
        Me.GroupBox24.TabIndex = 140
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Percent of Disease"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.RichTextBox1)
        Me.GroupBox12.Location = New System.Drawing.Point(9, 397)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(622, 62)
        Me.GroupBox12.TabIndex = 66
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Additional Information"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(6, 19)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(610, 33)
        Me.RichTextBox1.TabIndex = 66
        Me.RichTextBox1.Text = ""
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(315, 350)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(312, 20)
        Me.TextBox8.TabIndex = 49
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(315, 324)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(312, 20)
        Me.TextBox9.TabIndex = 48
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(315, 297)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(312, 20)
        Me.TextBox10.TabIndex = 47
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(315, 270)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(312, 20)
        Me.TextBox11.TabIndex = 46
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(315, 243)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(312, 20)
        Me.TextBox12.TabIndex = 45
        '
        'ComboBox12
        '
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Items.AddRange(New Object() {"", "0", "1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBox12.Location = New System.Drawing.Point(188, 350)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox12.TabIndex = 44
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Items.AddRange(New Object() {"", "0", "1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBox13.Location = New System.Drawing.Point(61, 350)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox13.TabIndex = 43
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Items.AddRange(New Object() {"", "0", "1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBox14.Location = New System.Drawing.Point(188, 323)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox14.TabIndex = 42
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Items.AddRange(New Object() {"", "0", "1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBox15.Location = New System.Drawing.Point(61, 323)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox15.TabIndex = 41
        '
        'ComboBox16
        '
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Items.AddRange(New Object() {"", "0", "1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBox16.Location = New System.Drawing.Point(188, 297)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox16.TabIndex = 40
        '
        'ComboBox17
        '
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Items.AddRange(New Object() {"", "0", "1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBox17.Location = New System.Drawing.Point(61, 297)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox17.TabIndex = 39
        '
        'ComboBox18
        '
        Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Items.AddRange(New Object() {"", "0", "1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBox18.Location = New System.Drawing.Point(188, 270)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox18.TabIndex = 38
        '
        'ComboBox19
        '
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Items.AddRange(New Object() {"", "0", "1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBox19.Location = New System.Drawing.Point(61, 270)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox19.TabIndex = 37
        '
        'ComboBox20
        '
        Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Items.AddRange(New Object() {"", "0", "1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBox20.Location = New System.Drawing.Point(188, 243)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox20.TabIndex = 36
        '
        'ComboBox21
        '
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Items.AddRange(New Object() {"", "0", "1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBox21.Location = New System.Drawing.Point(61, 244)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox21.TabIndex = 35
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 353)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 13)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "CANCER"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(24, 326)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 13)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "HSIL"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(26, 300)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 13)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "LSIL"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 273)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 13)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "ATYPIA"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(17, 248)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 13)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "NONE"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(434, 228)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 13)
        Me.Label20.TabIndex = 29
        Me.Label20.Text = "Comments"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(221, 228)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(60, 13)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "PERIANAL"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(87, 228)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 13)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "INTRA-ANAL"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(231, 207)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(178, 13)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Or number of involved octants"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(130, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(368, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Indicate the extent of circumference involved by type of lesions"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(317, 163)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(312, 20)
        Me.TextBox7.TabIndex = 24
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(317, 137)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(312, 20)
        Me.TextBox5.TabIndex = 23
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(317, 110)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(312, 20)
        Me.TextBox6.TabIndex = 22
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(317, 83)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(312, 20)
        Me.TextBox4.TabIndex = 21
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(317, 56)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(312, 20)
        Me.TextBox3.TabIndex = 20
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Items.AddRange(New Object() {"", "0 (No Lesions)", "1 ( <25% )", "2 ( 26% - 50% )", "3 ( 51% - 75% )", "4 ( >75% )"})
        Me.ComboBox10.Location = New System.Drawing.Point(190, 163)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox10.TabIndex = 19
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Items.AddRange(New Object() {"", "0 (No Lesions)", "1 ( <25% )", "2 ( 26% - 50% )", "3 ( 51% - 75% )", "4 ( >75% )"})
        Me.ComboBox11.Location = New System.Drawing.Point(63, 163)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox11.TabIndex = 18
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"", "0 (No Lesions)", "1 ( <25% )", "2 ( 26% - 50% )", "3 ( 51% - 75% )", "4 ( >75% )"})
        Me.ComboBox6.Location = New System.Drawing.Point(190, 136)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox6.TabIndex = 17
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"", "0 (No Lesions)", "1 ( <25% )", "2 ( 26% - 50% )", "3 ( 51% - 75% )", "4 ( >75% )"})
        Me.ComboBox7.Location = New System.Drawing.Point(63, 136)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox7.TabIndex = 16
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"", "0 (No Lesions)", "1 ( <25% )", "2 ( 26% - 50% )", "3 ( 51% - 75% )", "4 ( >75% )"})
        Me.ComboBox8.Location = New System.Drawing.Point(190, 110)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox8.TabIndex = 15
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"", "0 (No Lesions)", "1 ( <25% )", "2 ( 26% - 50% )", "3 ( 51% - 75% )", "4 ( >75% )"})
        Me.ComboBox9.Location = New System.Drawing.Point(63, 110)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox9.TabIndex = 14
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"", "0 (No Lesions)", "1 ( <25% )", "2 ( 26% - 50% )", "3 ( 51% - 75% )", "4 ( >75% )"})
        Me.ComboBox4.Location = New System.Drawing.Point(190, 83)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox4.TabIndex = 13
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"", "0 (No Lesions)", "1 ( <25% )", "2 ( 26% - 50% )", "3 ( 51% - 75% )", "4 ( >75% )"})
        Me.ComboBox5.Location = New System.Drawing.Point(63, 83)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox5.TabIndex = 12
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"", "0 (No Lesions)", "1 ( <25% )", "2 ( 26% - 50% )", "3 ( 51% - 75% )", "4 ( >75% )"})
        Me.ComboBox3.Location = New System.Drawing.Point(190, 56)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox3.TabIndex = 11
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"", "0 (No Lesions)", "1 ( <25% )", "2 ( 26% - 50% )", "3 ( 51% - 75% )", "4 ( >75% )"})
        Me.ComboBox2.Location = New System.Drawing.Point(63, 57)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox2.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 166)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "CANCER"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(26, 139)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "HSIL"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(28, 113)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "LSIL"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "ATYPIA"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "NONE"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(436, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Comments"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(223, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "PERIANAL"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(89, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "INTRA-ANAL"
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
        Me.GroupBox11.Location = New System.Drawing.Point(3, 1632)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(641, 527)
        Me.GroupBox11.TabIndex = 139
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Other significant clinical findings"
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
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.Button1)
        Me.GroupBox26.Location = New System.Drawing.Point(3, 1400)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(641, 55)
        Me.GroupBox26.TabIndex = 137
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Lesions / Cytology / Management Plan"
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
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.rbhraadno)
        Me.GroupBox22.Controls.Add(Me.rbhraadyes)
        Me.GroupBox22.Controls.Add(Me.GroupBox23)
        Me.GroupBox22.Controls.Add(Me.cbhraadprola)
        Me.GroupBox22.Controls.Add(Me.cbhraadbleed)
        Me.GroupBox22.Controls.Add(Me.cbhraadstool)
        Me.GroupBox22.Controls.Add(Me.cbhraaddiffu)
        Me.GroupBox22.Controls.Add(Me.cbhraadpaint)
        Me.GroupBox22.Controls.Add(Me.cbhraadhemor)
        Me.GroupBox22.Controls.Add(Me.cbhraadswell)
        Me.GroupBox22.Location = New System.Drawing.Point(3, 1461)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(641, 165)
        Me.GroupBox22.TabIndex = 138
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Was HRA exam adequate"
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
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.txthraadother)
        Me.GroupBox23.Location = New System.Drawing.Point(13, 94)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(622, 62)
        Me.GroupBox23.TabIndex = 65
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Other"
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
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.TextBox2)
        Me.GroupBox37.Controls.Add(Me.CheckBox12)
        Me.GroupBox37.Controls.Add(Me.rbingnndnc)
        Me.GroupBox37.Controls.Add(Me.rbingnnno)
        Me.GroupBox37.Controls.Add(Me.rbingnnyes)
        Me.GroupBox37.Controls.Add(Me.GroupBox38)
        Me.GroupBox37.Location = New System.Drawing.Point(3, 1257)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(641, 137)
        Me.GroupBox37.TabIndex = 136
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "Inguinal nodes normal"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(136, 40)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(493, 20)
        Me.TextBox2.TabIndex = 54
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(13, 42)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(121, 17)
        Me.CheckBox12.TabIndex = 53
        Me.CheckBox12.Text = "Palpable (Describe):"
        Me.CheckBox12.UseVisualStyleBackColor = True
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
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.txtingnnspeci)
        Me.GroupBox38.Location = New System.Drawing.Point(13, 66)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(622, 63)
        Me.GroupBox38.TabIndex = 52
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "If No, data not collected, or there were significant findings, specify"
        '
        'txtingnnspeci
        '
        Me.txtingnnspeci.Location = New System.Drawing.Point(6, 19)
        Me.txtingnnspeci.Name = "txtingnnspeci"
        Me.txtingnnspeci.Size = New System.Drawing.Size(610, 33)
        Me.txtingnnspeci.TabIndex = 53
        Me.txtingnnspeci.Text = ""
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbdarenrmlna)
        Me.GroupBox7.Controls.Add(Me.rbdarenrmlno)
        Me.GroupBox7.Controls.Add(Me.rbdarenrmlye)
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Controls.Add(Me.cbdaresuspca)
        Me.GroupBox7.Controls.Add(Me.GroupBox9)
        Me.GroupBox7.Controls.Add(Me.cbdarehardma)
        Me.GroupBox7.Controls.Add(Me.cbdareulcer)
        Me.GroupBox7.Controls.Add(Me.cbdareindura)
        Me.GroupBox7.Controls.Add(Me.cbdarethicke)
        Me.GroupBox7.Controls.Add(Me.cbdaregranul)
        Me.GroupBox7.Controls.Add(Me.cbdarewarty)
        Me.GroupBox7.Controls.Add(Me.cbdareanalpa)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 876)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(641, 232)
        Me.GroupBox7.TabIndex = 135
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "DARE normal"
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
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtdaredescri)
        Me.GroupBox8.Location = New System.Drawing.Point(13, 94)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(622, 63)
        Me.GroupBox8.TabIndex = 44
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Focal pain on DARE. If present, indicate location and describe abnormality"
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
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtdareother)
        Me.GroupBox9.Location = New System.Drawing.Point(13, 163)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(622, 61)
        Me.GroupBox9.TabIndex = 46
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Other"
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
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.rbresprosabs)
        Me.GroupBox5.Controls.Add(Me.rbresprosina)
        Me.GroupBox5.Controls.Add(Me.rbresprosabn)
        Me.GroupBox5.Controls.Add(Me.rbresprosnor)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 1114)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(641, 137)
        Me.GroupBox5.TabIndex = 134
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "In men, indicate results of prostate exam"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtresprosspe)
        Me.GroupBox6.Location = New System.Drawing.Point(13, 65)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(622, 62)
        Me.GroupBox6.TabIndex = 30
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "If abnormal, not done, or inadequate/incomplete exam, specify:"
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
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox10)
        Me.GroupBox4.Controls.Add(Me.cbasppainras)
        Me.GroupBox4.Controls.Add(Me.cbasppainbow)
        Me.GroupBox4.Controls.Add(Me.cbasplumprep)
        Me.GroupBox4.Controls.Add(Me.cbaspbleedin)
        Me.GroupBox4.Controls.Add(Me.cbaspitching)
        Me.GroupBox4.Controls.Add(Me.cbaspirritat)
        Me.GroupBox4.Controls.Add(Me.cbasppainord)
        Me.GroupBox4.Controls.Add(Me.rbaspna)
        Me.GroupBox4.Controls.Add(Me.rbaspno)
        Me.GroupBox4.Controls.Add(Me.rbaspyes)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 703)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(641, 167)
        Me.GroupBox4.TabIndex = 133
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Current symptoms present"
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox27)
        Me.GroupBox1.Controls.Add(Me.CheckBox8)
        Me.GroupBox1.Controls.Add(Me.CheckBox7)
        Me.GroupBox1.Controls.Add(Me.ComboBox26)
        Me.GroupBox1.Controls.Add(Me.ComboBox25)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CheckBox11)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox6)
        Me.GroupBox1.Controls.Add(Me.CheckBox10)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 469)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(641, 228)
        Me.GroupBox1.TabIndex = 132
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Risk factor"
        '
        'ComboBox27
        '
        Me.ComboBox27.FormattingEnabled = True
        Me.ComboBox27.Location = New System.Drawing.Point(185, 102)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox27.TabIndex = 85
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(13, 104)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(132, 17)
        Me.CheckBox8.TabIndex = 84
        Me.CheckBox8.Text = "Prior treatment for anal"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(13, 23)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox7.TabIndex = 83
        Me.CheckBox7.Text = "MSM"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'ComboBox26
        '
        Me.ComboBox26.FormattingEnabled = True
        Me.ComboBox26.Location = New System.Drawing.Point(185, 75)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox26.TabIndex = 82
        '
        'ComboBox25
        '
        Me.ComboBox25.FormattingEnabled = True
        Me.ComboBox25.Location = New System.Drawing.Point(185, 48)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox25.TabIndex = 81
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(185, 129)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.TabIndex = 80
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(91, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "Cancer Location:"
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(13, 131)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox11.TabIndex = 74
        Me.CheckBox11.Text = "Cancer"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RichTextBox8)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 156)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(622, 62)
        Me.GroupBox2.TabIndex = 65
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Additional Information"
        '
        'RichTextBox8
        '
        Me.RichTextBox8.Location = New System.Drawing.Point(6, 19)
        Me.RichTextBox8.Name = "RichTextBox8"
        Me.RichTextBox8.Size = New System.Drawing.Size(610, 33)
        Me.RichTextBox8.TabIndex = 66
        Me.RichTextBox8.Text = ""
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(13, 77)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(171, 17)
        Me.CheckBox6.TabIndex = 60
        Me.CheckBox6.Text = "History of Gynecological Warts"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(13, 50)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(125, 17)
        Me.CheckBox10.TabIndex = 58
        Me.CheckBox10.Text = "Immunocompromised"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.GroupBox28)
        Me.GroupBox27.Location = New System.Drawing.Point(3, 67)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(641, 172)
        Me.GroupBox27.TabIndex = 125
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Exam procedure"
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.ComboBox28)
        Me.GroupBox28.Controls.Add(Me.TextBox1)
        Me.GroupBox28.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(626, 142)
        Me.GroupBox28.TabIndex = 10
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Describe"
        '
        'ComboBox28
        '
        Me.ComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox28.FormattingEnabled = True
        Me.ComboBox28.Location = New System.Drawing.Point(7, 19)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Size = New System.Drawing.Size(612, 21)
        Me.ComboBox28.TabIndex = 12
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(5, 46)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(614, 90)
        Me.TextBox1.TabIndex = 11
        Me.TextBox1.Text = ""
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.Label6)
        Me.GroupBox30.Controls.Add(Me.ddlExaminer1)
        Me.GroupBox30.Controls.Add(Me.mtxtdate)
        Me.GroupBox30.Controls.Add(Me.Label5)
        Me.GroupBox30.Controls.Add(Me.txtstudyid)
        Me.GroupBox30.Controls.Add(Me.Label4)
        Me.GroupBox30.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(641, 58)
        Me.GroupBox30.TabIndex = 124
        Me.GroupBox30.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(190, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "Examiner:"
        '
        'ddlExaminer1
        '
        Me.ddlExaminer1.FormattingEnabled = True
        Me.ddlExaminer1.Location = New System.Drawing.Point(247, 23)
        Me.ddlExaminer1.Name = "ddlExaminer1"
        Me.ddlExaminer1.Size = New System.Drawing.Size(150, 21)
        Me.ddlExaminer1.TabIndex = 56
        '
        'mtxtdate
        '
        Me.mtxtdate.Checked = False
        Me.mtxtdate.CustomFormat = "M/d/yyyy"
        Me.mtxtdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.mtxtdate.Location = New System.Drawing.Point(444, 23)
        Me.mtxtdate.Name = "mtxtdate"
        Me.mtxtdate.Size = New System.Drawing.Size(110, 20)
        Me.mtxtdate.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(2, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Patient ID:"
        '
        'txtstudyid
        '
        Me.txtstudyid.Location = New System.Drawing.Point(65, 23)
        Me.txtstudyid.Name = "txtstudyid"
        Me.txtstudyid.Size = New System.Drawing.Size(117, 20)
        Me.txtstudyid.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(405, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Date:"
        '
        'frmASGenHRA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 691)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancelTop)
        Me.Controls.Add(Me.btnOKTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmASGenHRA"
        Me.Text = "frmASGenHRA"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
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
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
