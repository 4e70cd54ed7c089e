<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmASFORMCHSE
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                DisposeShapeContainer(ShapeContainer1)
                DisposeShapeContainer(ShapeContainer2)
            End If
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancelTop = New System.Windows.Forms.Button()
        Me.btnOKTop = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.txtcrcom = New System.Windows.Forms.RichTextBox()
        Me.cbcrasch = New System.Windows.Forms.CheckBox()
        Me.cbcrother = New System.Windows.Forms.CheckBox()
        Me.cbcrunsat = New System.Windows.Forms.CheckBox()
        Me.cbcrhsil = New System.Windows.Forms.CheckBox()
        Me.cbcrcanc = New System.Windows.Forms.CheckBox()
        Me.cbcrlsil = New System.Windows.Forms.CheckBox()
        Me.cbcrascus = New System.Windows.Forms.CheckBox()
        Me.cbcrneg = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.rbcstg50 = New System.Windows.Forms.RadioButton()
        Me.rbcstl50 = New System.Windows.Forms.RadioButton()
        Me.rbcssfn = New System.Windows.Forms.RadioButton()
        Me.rbcssfy = New System.Windows.Forms.RadioButton()
        Me.rbcshsiln = New System.Windows.Forms.RadioButton()
        Me.rbcshsily = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtcscom = New System.Windows.Forms.RichTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbmpimp = New System.Windows.Forms.CheckBox()
        Me.cbmpimi = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbmp5fup = New System.Windows.Forms.CheckBox()
        Me.cbmp5fui = New System.Windows.Forms.CheckBox()
        Me.cbmpopp = New System.Windows.Forms.CheckBox()
        Me.cbmpopi = New System.Windows.Forms.CheckBox()
        Me.cbmphp = New System.Windows.Forms.CheckBox()
        Me.cbmphi = New System.Windows.Forms.CheckBox()
        Me.cbmpircp = New System.Windows.Forms.CheckBox()
        Me.cbmpirci = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtmpcom = New System.Windows.Forms.RichTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(578, 767)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 105
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(12, 767)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 104
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancelTop
        '
        Me.btnCancelTop.Location = New System.Drawing.Point(578, 12)
        Me.btnCancelTop.Name = "btnCancelTop"
        Me.btnCancelTop.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelTop.TabIndex = 103
        Me.btnCancelTop.Text = "Cancel"
        Me.btnCancelTop.UseVisualStyleBackColor = True
        '
        'btnOKTop
        '
        Me.btnOKTop.Location = New System.Drawing.Point(12, 12)
        Me.btnOKTop.Name = "btnOKTop"
        Me.btnOKTop.Size = New System.Drawing.Size(75, 23)
        Me.btnOKTop.TabIndex = 102
        Me.btnOKTop.Text = "OK"
        Me.btnOKTop.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox15)
        Me.GroupBox4.Controls.Add(Me.cbcrasch)
        Me.GroupBox4.Controls.Add(Me.cbcrother)
        Me.GroupBox4.Controls.Add(Me.cbcrunsat)
        Me.GroupBox4.Controls.Add(Me.cbcrhsil)
        Me.GroupBox4.Controls.Add(Me.cbcrcanc)
        Me.GroupBox4.Controls.Add(Me.cbcrlsil)
        Me.GroupBox4.Controls.Add(Me.cbcrascus)
        Me.GroupBox4.Controls.Add(Me.cbcrneg)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 41)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(641, 115)
        Me.GroupBox4.TabIndex = 108
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "1. Cytology Results"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.txtcrcom)
        Me.GroupBox15.Location = New System.Drawing.Point(6, 42)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(629, 61)
        Me.GroupBox15.TabIndex = 45
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Other / Comments"
        '
        'txtcrcom
        '
        Me.txtcrcom.Location = New System.Drawing.Point(6, 18)
        Me.txtcrcom.Name = "txtcrcom"
        Me.txtcrcom.Size = New System.Drawing.Size(617, 33)
        Me.txtcrcom.TabIndex = 55
        Me.txtcrcom.Text = ""
        '
        'cbcrasch
        '
        Me.cbcrasch.AutoSize = True
        Me.cbcrasch.Location = New System.Drawing.Point(152, 19)
        Me.cbcrasch.Name = "cbcrasch"
        Me.cbcrasch.Size = New System.Drawing.Size(58, 17)
        Me.cbcrasch.TabIndex = 7
        Me.cbcrasch.Text = "ASC-H"
        Me.cbcrasch.UseVisualStyleBackColor = True
        '
        'cbcrother
        '
        Me.cbcrother.AutoSize = True
        Me.cbcrother.Location = New System.Drawing.Point(491, 19)
        Me.cbcrother.Name = "cbcrother"
        Me.cbcrother.Size = New System.Drawing.Size(52, 17)
        Me.cbcrother.TabIndex = 6
        Me.cbcrother.Text = "Other"
        Me.cbcrother.UseVisualStyleBackColor = True
        '
        'cbcrunsat
        '
        Me.cbcrunsat.AutoSize = True
        Me.cbcrunsat.Location = New System.Drawing.Point(392, 19)
        Me.cbcrunsat.Name = "cbcrunsat"
        Me.cbcrunsat.Size = New System.Drawing.Size(93, 17)
        Me.cbcrunsat.TabIndex = 5
        Me.cbcrunsat.Text = "Unsatisfactory"
        Me.cbcrunsat.UseVisualStyleBackColor = True
        '
        'cbcrhsil
        '
        Me.cbcrhsil.AutoSize = True
        Me.cbcrhsil.Location = New System.Drawing.Point(270, 19)
        Me.cbcrhsil.Name = "cbcrhsil"
        Me.cbcrhsil.Size = New System.Drawing.Size(50, 17)
        Me.cbcrhsil.TabIndex = 4
        Me.cbcrhsil.Text = "HSIL"
        Me.cbcrhsil.UseVisualStyleBackColor = True
        '
        'cbcrcanc
        '
        Me.cbcrcanc.AutoSize = True
        Me.cbcrcanc.Location = New System.Drawing.Point(326, 19)
        Me.cbcrcanc.Name = "cbcrcanc"
        Me.cbcrcanc.Size = New System.Drawing.Size(60, 17)
        Me.cbcrcanc.TabIndex = 3
        Me.cbcrcanc.Text = "Cancer"
        Me.cbcrcanc.UseVisualStyleBackColor = True
        '
        'cbcrlsil
        '
        Me.cbcrlsil.AutoSize = True
        Me.cbcrlsil.Location = New System.Drawing.Point(216, 19)
        Me.cbcrlsil.Name = "cbcrlsil"
        Me.cbcrlsil.Size = New System.Drawing.Size(48, 17)
        Me.cbcrlsil.TabIndex = 2
        Me.cbcrlsil.Text = "LSIL"
        Me.cbcrlsil.UseVisualStyleBackColor = True
        '
        'cbcrascus
        '
        Me.cbcrascus.AutoSize = True
        Me.cbcrascus.Location = New System.Drawing.Point(81, 19)
        Me.cbcrascus.Name = "cbcrascus"
        Me.cbcrascus.Size = New System.Drawing.Size(65, 17)
        Me.cbcrascus.TabIndex = 1
        Me.cbcrascus.Text = "ASC-US"
        Me.cbcrascus.UseVisualStyleBackColor = True
        '
        'cbcrneg
        '
        Me.cbcrneg.AutoSize = True
        Me.cbcrneg.Location = New System.Drawing.Point(6, 19)
        Me.cbcrneg.Name = "cbcrneg"
        Me.cbcrneg.Size = New System.Drawing.Size(69, 17)
        Me.cbcrneg.TabIndex = 0
        Me.cbcrneg.Text = "Negative"
        Me.cbcrneg.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox17)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 162)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(641, 254)
        Me.GroupBox1.TabIndex = 109
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "3. Clinical Summary Based on Histology"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Panel3)
        Me.GroupBox17.Controls.Add(Me.Panel2)
        Me.GroupBox17.Controls.Add(Me.Panel1)
        Me.GroupBox17.Controls.Add(Me.GroupBox3)
        Me.GroupBox17.Controls.Add(Me.Label3)
        Me.GroupBox17.Controls.Add(Me.Label2)
        Me.GroupBox17.Controls.Add(Me.Label1)
        Me.GroupBox17.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox17.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(629, 224)
        Me.GroupBox17.TabIndex = 31
        Me.GroupBox17.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbcshsiln)
        Me.Panel1.Controls.Add(Me.rbcshsily)
        Me.Panel1.Location = New System.Drawing.Point(380, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(170, 19)
        Me.Panel1.TabIndex = 30
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbcssfn)
        Me.Panel2.Controls.Add(Me.rbcssfy)
        Me.Panel2.Location = New System.Drawing.Point(380, 74)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(170, 19)
        Me.Panel2.TabIndex = 32
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rbcstg50)
        Me.Panel3.Controls.Add(Me.rbcstl50)
        Me.Panel3.Location = New System.Drawing.Point(380, 116)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(170, 19)
        Me.Panel3.TabIndex = 34
        '
        'rbcstg50
        '
        Me.rbcstg50.AutoSize = True
        Me.rbcstg50.Location = New System.Drawing.Point(102, 1)
        Me.rbcstg50.Name = "rbcstg50"
        Me.rbcstg50.Size = New System.Drawing.Size(51, 17)
        Me.rbcstg50.TabIndex = 35
        Me.rbcstg50.TabStop = True
        Me.rbcstg50.Text = ">50%"
        Me.rbcstg50.UseVisualStyleBackColor = True
        '
        'rbcstl50
        '
        Me.rbcstl50.AutoSize = True
        Me.rbcstl50.Location = New System.Drawing.Point(6, 1)
        Me.rbcstl50.Name = "rbcstl50"
        Me.rbcstl50.Size = New System.Drawing.Size(57, 17)
        Me.rbcstl50.TabIndex = 34
        Me.rbcstl50.TabStop = True
        Me.rbcstl50.Text = "<=50%"
        Me.rbcstl50.UseVisualStyleBackColor = True
        '
        'rbcssfn
        '
        Me.rbcssfn.AutoSize = True
        Me.rbcssfn.Location = New System.Drawing.Point(102, 1)
        Me.rbcssfn.Name = "rbcssfn"
        Me.rbcssfn.Size = New System.Drawing.Size(39, 17)
        Me.rbcssfn.TabIndex = 33
        Me.rbcssfn.TabStop = True
        Me.rbcssfn.Text = "No"
        Me.rbcssfn.UseVisualStyleBackColor = True
        '
        'rbcssfy
        '
        Me.rbcssfy.AutoSize = True
        Me.rbcssfy.Location = New System.Drawing.Point(6, 1)
        Me.rbcssfy.Name = "rbcssfy"
        Me.rbcssfy.Size = New System.Drawing.Size(43, 17)
        Me.rbcssfy.TabIndex = 32
        Me.rbcssfy.TabStop = True
        Me.rbcssfy.Text = "Yes"
        Me.rbcssfy.UseVisualStyleBackColor = True
        '
        'rbcshsiln
        '
        Me.rbcshsiln.AutoSize = True
        Me.rbcshsiln.Location = New System.Drawing.Point(102, 1)
        Me.rbcshsiln.Name = "rbcshsiln"
        Me.rbcshsiln.Size = New System.Drawing.Size(39, 17)
        Me.rbcshsiln.TabIndex = 31
        Me.rbcshsiln.TabStop = True
        Me.rbcshsiln.Text = "No"
        Me.rbcshsiln.UseVisualStyleBackColor = True
        '
        'rbcshsily
        '
        Me.rbcshsily.AutoSize = True
        Me.rbcshsily.Location = New System.Drawing.Point(6, 1)
        Me.rbcshsily.Name = "rbcshsily"
        Me.rbcshsily.Size = New System.Drawing.Size(43, 17)
        Me.rbcshsily.TabIndex = 30
        Me.rbcshsily.TabStop = True
        Me.rbcshsily.Text = "Yes"
        Me.rbcshsily.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtcscom)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 155)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(617, 62)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Additional Clinical Comments"
        '
        'txtcscom
        '
        Me.txtcscom.Location = New System.Drawing.Point(6, 19)
        Me.txtcscom.Name = "txtcscom"
        Me.txtcscom.Size = New System.Drawing.Size(604, 33)
        Me.txtcscom.TabIndex = 56
        Me.txtcscom.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(268, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "c. Total HSIL involvement of anal canal/perianal region"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(282, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "b. Screen Failure (If yes, complete the Screen Failure form)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(343, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "a. Participant has at least one lesion with HSIL confirmed histologically?"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(623, 205)
        Me.ShapeContainer1.TabIndex = 2
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 9
        Me.LineShape3.X2 = 614
        Me.LineShape3.Y1 = 129
        Me.LineShape3.Y2 = 129
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 7
        Me.LineShape2.X2 = 612
        Me.LineShape2.Y1 = 87
        Me.LineShape2.Y2 = 87
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 7
        Me.LineShape1.X2 = 612
        Me.LineShape1.Y1 = 45
        Me.LineShape1.Y2 = 45
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 425)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(641, 336)
        Me.GroupBox2.TabIndex = 110
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "4. Indicate management plan if randomized to treatment"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.cbmpimp)
        Me.GroupBox5.Controls.Add(Me.cbmpimi)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.cbmp5fup)
        Me.GroupBox5.Controls.Add(Me.cbmp5fui)
        Me.GroupBox5.Controls.Add(Me.cbmpopp)
        Me.GroupBox5.Controls.Add(Me.cbmpopi)
        Me.GroupBox5.Controls.Add(Me.cbmphp)
        Me.GroupBox5.Controls.Add(Me.cbmphi)
        Me.GroupBox5.Controls.Add(Me.cbmpircp)
        Me.GroupBox5.Controls.Add(Me.cbmpirci)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.ShapeContainer2)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(629, 310)
        Me.GroupBox5.TabIndex = 31
        Me.GroupBox5.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 199)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(222, 13)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Self-applied topical therapy with imiquimod 5%"
        '
        'cbmpimp
        '
        Me.cbmpimp.AutoSize = True
        Me.cbmpimp.Location = New System.Drawing.Point(485, 198)
        Me.cbmpimp.Name = "cbmpimp"
        Me.cbmpimp.Size = New System.Drawing.Size(64, 17)
        Me.cbmpimp.TabIndex = 40
        Me.cbmpimp.Text = "Perianal"
        Me.cbmpimp.UseVisualStyleBackColor = True
        '
        'cbmpimi
        '
        Me.cbmpimi.AutoSize = True
        Me.cbmpimi.Location = New System.Drawing.Point(386, 197)
        Me.cbmpimi.Name = "cbmpimi"
        Me.cbmpimi.Size = New System.Drawing.Size(67, 17)
        Me.cbmpimi.TabIndex = 39
        Me.cbmpimi.Text = "Inta-anal"
        Me.cbmpimi.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 162)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(179, 13)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Self-applied topical therapy with 5FU"
        '
        'cbmp5fup
        '
        Me.cbmp5fup.AutoSize = True
        Me.cbmp5fup.Location = New System.Drawing.Point(485, 161)
        Me.cbmp5fup.Name = "cbmp5fup"
        Me.cbmp5fup.Size = New System.Drawing.Size(64, 17)
        Me.cbmp5fup.TabIndex = 37
        Me.cbmp5fup.Text = "Perianal"
        Me.cbmp5fup.UseVisualStyleBackColor = True
        '
        'cbmp5fui
        '
        Me.cbmp5fui.AutoSize = True
        Me.cbmp5fui.Location = New System.Drawing.Point(386, 160)
        Me.cbmp5fui.Name = "cbmp5fui"
        Me.cbmp5fui.Size = New System.Drawing.Size(67, 17)
        Me.cbmp5fui.TabIndex = 36
        Me.cbmp5fui.Text = "Inta-anal"
        Me.cbmp5fui.UseVisualStyleBackColor = True
        '
        'cbmpopp
        '
        Me.cbmpopp.AutoSize = True
        Me.cbmpopp.Location = New System.Drawing.Point(485, 118)
        Me.cbmpopp.Name = "cbmpopp"
        Me.cbmpopp.Size = New System.Drawing.Size(64, 17)
        Me.cbmpopp.TabIndex = 35
        Me.cbmpopp.Text = "Perianal"
        Me.cbmpopp.UseVisualStyleBackColor = True
        '
        'cbmpopi
        '
        Me.cbmpopi.AutoSize = True
        Me.cbmpopi.Location = New System.Drawing.Point(386, 117)
        Me.cbmpopi.Name = "cbmpopi"
        Me.cbmpopi.Size = New System.Drawing.Size(67, 17)
        Me.cbmpopi.TabIndex = 34
        Me.cbmpopi.Text = "Inta-anal"
        Me.cbmpopi.UseVisualStyleBackColor = True
        '
        'cbmphp
        '
        Me.cbmphp.AutoSize = True
        Me.cbmphp.Location = New System.Drawing.Point(485, 76)
        Me.cbmphp.Name = "cbmphp"
        Me.cbmphp.Size = New System.Drawing.Size(64, 17)
        Me.cbmphp.TabIndex = 33
        Me.cbmphp.Text = "Perianal"
        Me.cbmphp.UseVisualStyleBackColor = True
        '
        'cbmphi
        '
        Me.cbmphi.AutoSize = True
        Me.cbmphi.Location = New System.Drawing.Point(386, 75)
        Me.cbmphi.Name = "cbmphi"
        Me.cbmphi.Size = New System.Drawing.Size(67, 17)
        Me.cbmphi.TabIndex = 32
        Me.cbmphi.Text = "Inta-anal"
        Me.cbmphi.UseVisualStyleBackColor = True
        '
        'cbmpircp
        '
        Me.cbmpircp.AutoSize = True
        Me.cbmpircp.Location = New System.Drawing.Point(485, 29)
        Me.cbmpircp.Name = "cbmpircp"
        Me.cbmpircp.Size = New System.Drawing.Size(64, 17)
        Me.cbmpircp.TabIndex = 31
        Me.cbmpircp.Text = "Perianal"
        Me.cbmpircp.UseVisualStyleBackColor = True
        '
        'cbmpirci
        '
        Me.cbmpirci.AutoSize = True
        Me.cbmpirci.Location = New System.Drawing.Point(386, 28)
        Me.cbmpirci.Name = "cbmpirci"
        Me.cbmpirci.Size = New System.Drawing.Size(67, 17)
        Me.cbmpirci.TabIndex = 30
        Me.cbmpirci.Text = "Inta-anal"
        Me.cbmpirci.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtmpcom)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 237)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(617, 62)
        Me.GroupBox6.TabIndex = 29
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Additional Clinical Management Comments"
        '
        'txtmpcom
        '
        Me.txtmpcom.Location = New System.Drawing.Point(6, 19)
        Me.txtmpcom.Name = "txtmpcom"
        Me.txtmpcom.Size = New System.Drawing.Size(604, 33)
        Me.txtmpcom.TabIndex = 56
        Me.txtmpcom.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(324, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Referral for Operating Room Ablation (Treatment Under Anesthesia)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Hyfrecation/Electrocautery"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Office ablation with IRC"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape8, Me.LineShape7, Me.LineShape4, Me.LineShape5, Me.LineShape6})
        Me.ShapeContainer2.Size = New System.Drawing.Size(623, 291)
        Me.ShapeContainer2.TabIndex = 2
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape8
        '
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 7
        Me.LineShape8.X2 = 612
        Me.LineShape8.Y1 = 206
        Me.LineShape8.Y2 = 206
        '
        'LineShape7
        '
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 8
        Me.LineShape7.X2 = 613
        Me.LineShape7.Y1 = 173
        Me.LineShape7.Y2 = 173
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape3"
        Me.LineShape4.X1 = 7
        Me.LineShape4.X2 = 612
        Me.LineShape4.Y1 = 129
        Me.LineShape4.Y2 = 129
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape2"
        Me.LineShape5.X1 = 7
        Me.LineShape5.X2 = 612
        Me.LineShape5.Y1 = 87
        Me.LineShape5.Y2 = 87
        '
        'LineShape6
        '
        Me.LineShape6.Name = "LineShape1"
        Me.LineShape6.X1 = 7
        Me.LineShape6.X2 = 612
        Me.LineShape6.Y1 = 45
        Me.LineShape6.Y2 = 45
        '
        'frmASFORMCHSE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(678, 691)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancelTop)
        Me.Controls.Add(Me.btnOKTop)
        Me.Name = "frmASFORMCHSE"
        Me.Text = "Cytology and Histology Screening Eligibility"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancelTop As System.Windows.Forms.Button
    Friend WithEvents btnOKTop As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents txtcrcom As System.Windows.Forms.RichTextBox
    Friend WithEvents cbcrasch As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrother As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrunsat As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrhsil As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrcanc As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrlsil As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrascus As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrneg As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents rbcshsiln As System.Windows.Forms.RadioButton
    Friend WithEvents rbcshsily As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtcscom As System.Windows.Forms.RichTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents rbcssfn As System.Windows.Forms.RadioButton
    Friend WithEvents rbcssfy As System.Windows.Forms.RadioButton
    Friend WithEvents rbcstg50 As System.Windows.Forms.RadioButton
    Friend WithEvents rbcstl50 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtmpcom As System.Windows.Forms.RichTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbmp5fup As System.Windows.Forms.CheckBox
    Friend WithEvents cbmp5fui As System.Windows.Forms.CheckBox
    Friend WithEvents cbmpopp As System.Windows.Forms.CheckBox
    Friend WithEvents cbmpopi As System.Windows.Forms.CheckBox
    Friend WithEvents cbmphp As System.Windows.Forms.CheckBox
    Friend WithEvents cbmphi As System.Windows.Forms.CheckBox
    Friend WithEvents cbmpircp As System.Windows.Forms.CheckBox
    Friend WithEvents cbmpirci As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbmpimp As System.Windows.Forms.CheckBox
    Friend WithEvents cbmpimi As System.Windows.Forms.CheckBox
    Friend WithEvents LineShape8 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class
