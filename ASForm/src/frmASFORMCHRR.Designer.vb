<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmASFORMCHRR
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                DisposeShapeContainer(ShapeContainer1)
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtaddcom = New System.Windows.Forms.RichTextBox()
        Me.cbmpri8imp = New System.Windows.Forms.CheckBox()
        Me.cbmpri8imi = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbmpri8fup = New System.Windows.Forms.CheckBox()
        Me.cbmpri8fui = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbmpri48fp = New System.Windows.Forms.CheckBox()
        Me.cbmpri48fi = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbmporap = New System.Windows.Forms.CheckBox()
        Me.cbmporai = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbmpri48hp = New System.Windows.Forms.CheckBox()
        Me.cbmpri48hi = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbmpri48ap = New System.Windows.Forms.CheckBox()
        Me.cbmpri48ai = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbmpscrap = New System.Windows.Forms.CheckBox()
        Me.cbmpscrai = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbmpri3m = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbmprf6m = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbmpaddtr = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(578, 744)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 105
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(12, 744)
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
        Me.GroupBox4.TabIndex = 107
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Cytology Results"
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
        Me.GroupBox1.Size = New System.Drawing.Size(641, 573)
        Me.GroupBox1.TabIndex = 108
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Indicate the management plan based on this visit"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.GroupBox3)
        Me.GroupBox17.Controls.Add(Me.cbmpri8imp)
        Me.GroupBox17.Controls.Add(Me.cbmpri8imi)
        Me.GroupBox17.Controls.Add(Me.Label11)
        Me.GroupBox17.Controls.Add(Me.cbmpri8fup)
        Me.GroupBox17.Controls.Add(Me.cbmpri8fui)
        Me.GroupBox17.Controls.Add(Me.Label10)
        Me.GroupBox17.Controls.Add(Me.cbmpri48fp)
        Me.GroupBox17.Controls.Add(Me.cbmpri48fi)
        Me.GroupBox17.Controls.Add(Me.Label9)
        Me.GroupBox17.Controls.Add(Me.cbmporap)
        Me.GroupBox17.Controls.Add(Me.cbmporai)
        Me.GroupBox17.Controls.Add(Me.Label8)
        Me.GroupBox17.Controls.Add(Me.cbmpri48hp)
        Me.GroupBox17.Controls.Add(Me.cbmpri48hi)
        Me.GroupBox17.Controls.Add(Me.Label7)
        Me.GroupBox17.Controls.Add(Me.cbmpri48ap)
        Me.GroupBox17.Controls.Add(Me.cbmpri48ai)
        Me.GroupBox17.Controls.Add(Me.Label6)
        Me.GroupBox17.Controls.Add(Me.Label5)
        Me.GroupBox17.Controls.Add(Me.cbmpscrap)
        Me.GroupBox17.Controls.Add(Me.cbmpscrai)
        Me.GroupBox17.Controls.Add(Me.Label4)
        Me.GroupBox17.Controls.Add(Me.cbmpri3m)
        Me.GroupBox17.Controls.Add(Me.Label3)
        Me.GroupBox17.Controls.Add(Me.cbmprf6m)
        Me.GroupBox17.Controls.Add(Me.Label2)
        Me.GroupBox17.Controls.Add(Me.cbmpaddtr)
        Me.GroupBox17.Controls.Add(Me.Label1)
        Me.GroupBox17.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox17.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(629, 549)
        Me.GroupBox17.TabIndex = 31
        Me.GroupBox17.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtaddcom)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 479)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(617, 62)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Additional Clinical Management Comments"
        '
        'txtaddcom
        '
        Me.txtaddcom.Location = New System.Drawing.Point(6, 19)
        Me.txtaddcom.Name = "txtaddcom"
        Me.txtaddcom.Size = New System.Drawing.Size(604, 33)
        Me.txtaddcom.TabIndex = 56
        Me.txtaddcom.Text = ""
        '
        'cbmpri8imp
        '
        Me.cbmpri8imp.AutoSize = True
        Me.cbmpri8imp.Location = New System.Drawing.Point(485, 433)
        Me.cbmpri8imp.Name = "cbmpri8imp"
        Me.cbmpri8imp.Size = New System.Drawing.Size(64, 17)
        Me.cbmpri8imp.TabIndex = 28
        Me.cbmpri8imp.Text = "Perianal"
        Me.cbmpri8imp.UseVisualStyleBackColor = True
        '
        'cbmpri8imi
        '
        Me.cbmpri8imi.AutoSize = True
        Me.cbmpri8imi.Location = New System.Drawing.Point(386, 432)
        Me.cbmpri8imi.Name = "cbmpri8imi"
        Me.cbmpri8imi.Size = New System.Drawing.Size(67, 17)
        Me.cbmpri8imi.TabIndex = 27
        Me.cbmpri8imi.Text = "Inta-anal"
        Me.cbmpri8imi.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 433)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(328, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Return in 8 weeks for follow-up on topical therapy with imiquimod 5%"
        '
        'cbmpri8fup
        '
        Me.cbmpri8fup.AutoSize = True
        Me.cbmpri8fup.Location = New System.Drawing.Point(485, 399)
        Me.cbmpri8fup.Name = "cbmpri8fup"
        Me.cbmpri8fup.Size = New System.Drawing.Size(64, 17)
        Me.cbmpri8fup.TabIndex = 25
        Me.cbmpri8fup.Text = "Perianal"
        Me.cbmpri8fup.UseVisualStyleBackColor = True
        '
        'cbmpri8fui
        '
        Me.cbmpri8fui.AutoSize = True
        Me.cbmpri8fui.Location = New System.Drawing.Point(386, 398)
        Me.cbmpri8fui.Name = "cbmpri8fui"
        Me.cbmpri8fui.Size = New System.Drawing.Size(67, 17)
        Me.cbmpri8fui.TabIndex = 24
        Me.cbmpri8fui.Text = "Inta-anal"
        Me.cbmpri8fui.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 399)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(285, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Return in 8 weeks for follow-up on topical therapy with 5FU"
        '
        'cbmpri48fp
        '
        Me.cbmpri48fp.AutoSize = True
        Me.cbmpri48fp.Location = New System.Drawing.Point(485, 358)
        Me.cbmpri48fp.Name = "cbmpri48fp"
        Me.cbmpri48fp.Size = New System.Drawing.Size(64, 17)
        Me.cbmpri48fp.TabIndex = 22
        Me.cbmpri48fp.Text = "Perianal"
        Me.cbmpri48fp.UseVisualStyleBackColor = True
        '
        'cbmpri48fi
        '
        Me.cbmpri48fi.AutoSize = True
        Me.cbmpri48fi.Location = New System.Drawing.Point(386, 357)
        Me.cbmpri48fi.Name = "cbmpri48fi"
        Me.cbmpri48fi.Size = New System.Drawing.Size(67, 17)
        Me.cbmpri48fi.TabIndex = 21
        Me.cbmpri48fi.Text = "Inta-anal"
        Me.cbmpri48fi.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 358)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(191, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Return 4-8 weeks for ablation follow-up"
        '
        'cbmporap
        '
        Me.cbmporap.AutoSize = True
        Me.cbmporap.Location = New System.Drawing.Point(485, 323)
        Me.cbmporap.Name = "cbmporap"
        Me.cbmporap.Size = New System.Drawing.Size(64, 17)
        Me.cbmporap.TabIndex = 19
        Me.cbmporap.Text = "Perianal"
        Me.cbmporap.UseVisualStyleBackColor = True
        '
        'cbmporai
        '
        Me.cbmporai.AutoSize = True
        Me.cbmporai.Location = New System.Drawing.Point(386, 322)
        Me.cbmporai.Name = "cbmporai"
        Me.cbmporai.Size = New System.Drawing.Size(67, 17)
        Me.cbmporai.TabIndex = 18
        Me.cbmporai.Text = "Inta-anal"
        Me.cbmporai.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 323)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(324, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Referral for Operating Room Ablation (Treatment Under Anesthesia)"
        '
        'cbmpri48hp
        '
        Me.cbmpri48hp.AutoSize = True
        Me.cbmpri48hp.Location = New System.Drawing.Point(485, 276)
        Me.cbmpri48hp.Name = "cbmpri48hp"
        Me.cbmpri48hp.Size = New System.Drawing.Size(64, 17)
        Me.cbmpri48hp.TabIndex = 16
        Me.cbmpri48hp.Text = "Perianal"
        Me.cbmpri48hp.UseVisualStyleBackColor = True
        '
        'cbmpri48hi
        '
        Me.cbmpri48hi.AutoSize = True
        Me.cbmpri48hi.Location = New System.Drawing.Point(386, 275)
        Me.cbmpri48hi.Name = "cbmpri48hi"
        Me.cbmpri48hi.Size = New System.Drawing.Size(67, 17)
        Me.cbmpri48hi.TabIndex = 15
        Me.cbmpri48hi.Text = "Inta-anal"
        Me.cbmpri48hi.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 276)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(244, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Return in 4-8 weeks for hyfrecation/electrocautery"
        '
        'cbmpri48ap
        '
        Me.cbmpri48ap.AutoSize = True
        Me.cbmpri48ap.Location = New System.Drawing.Point(485, 235)
        Me.cbmpri48ap.Name = "cbmpri48ap"
        Me.cbmpri48ap.Size = New System.Drawing.Size(64, 17)
        Me.cbmpri48ap.TabIndex = 13
        Me.cbmpri48ap.Text = "Perianal"
        Me.cbmpri48ap.UseVisualStyleBackColor = True
        '
        'cbmpri48ai
        '
        Me.cbmpri48ai.AutoSize = True
        Me.cbmpri48ai.Location = New System.Drawing.Point(386, 234)
        Me.cbmpri48ai.Name = "cbmpri48ai"
        Me.cbmpri48ai.Size = New System.Drawing.Size(67, 17)
        Me.cbmpri48ai.TabIndex = 12
        Me.cbmpri48ai.Text = "Inta-anal"
        Me.cbmpri48ai.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 235)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(229, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Return in 4-8 weeks for office ablation with IRC"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(226, 196)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(167, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Treatment arm management plans"
        '
        'cbmpscrap
        '
        Me.cbmpscrap.AutoSize = True
        Me.cbmpscrap.Location = New System.Drawing.Point(485, 157)
        Me.cbmpscrap.Name = "cbmpscrap"
        Me.cbmpscrap.Size = New System.Drawing.Size(64, 17)
        Me.cbmpscrap.TabIndex = 9
        Me.cbmpscrap.Text = "Perianal"
        Me.cbmpscrap.UseVisualStyleBackColor = True
        '
        'cbmpscrai
        '
        Me.cbmpscrai.AutoSize = True
        Me.cbmpscrai.Location = New System.Drawing.Point(386, 156)
        Me.cbmpscrai.Name = "cbmpscrai"
        Me.cbmpscrai.Size = New System.Drawing.Size(67, 17)
        Me.cbmpscrai.TabIndex = 8
        Me.cbmpscrai.Text = "Inta-anal"
        Me.cbmpscrai.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 157)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(223, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Suspicious of cancer, referred for adjudication"
        '
        'cbmpri3m
        '
        Me.cbmpri3m.AutoSize = True
        Me.cbmpri3m.Location = New System.Drawing.Point(386, 119)
        Me.cbmpri3m.Name = "cbmpri3m"
        Me.cbmpri3m.Size = New System.Drawing.Size(15, 14)
        Me.cbmpri3m.TabIndex = 6
        Me.cbmpri3m.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(137, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Return in 3 months for HRA"
        '
        'cbmprf6m
        '
        Me.cbmprf6m.AutoSize = True
        Me.cbmprf6m.Location = New System.Drawing.Point(386, 77)
        Me.cbmprf6m.Name = "cbmprf6m"
        Me.cbmprf6m.Size = New System.Drawing.Size(15, 14)
        Me.cbmprf6m.TabIndex = 4
        Me.cbmprf6m.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Return for next 6 month visit"
        '
        'cbmpaddtr
        '
        Me.cbmpaddtr.AutoSize = True
        Me.cbmpaddtr.Location = New System.Drawing.Point(386, 29)
        Me.cbmpaddtr.Name = "cbmpaddtr"
        Me.cbmpaddtr.Size = New System.Drawing.Size(131, 17)
        Me.cbmpaddtr.TabIndex = 1
        Me.cbmpaddtr.Text = "Not clinically indicated"
        Me.cbmpaddtr.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "No additional treatment"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape11, Me.LineShape10, Me.LineShape9, Me.LineShape8, Me.LineShape7, Me.LineShape6, Me.LineShape5, Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(623, 530)
        Me.ShapeContainer1.TabIndex = 2
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape11
        '
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = 8
        Me.LineShape11.X2 = 613
        Me.LineShape11.Y1 = 446
        Me.LineShape11.Y2 = 446
        '
        'LineShape10
        '
        Me.LineShape10.Name = "LineShape10"
        Me.LineShape10.X1 = 8
        Me.LineShape10.X2 = 613
        Me.LineShape10.Y1 = 406
        Me.LineShape10.Y2 = 406
        '
        'LineShape9
        '
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 8
        Me.LineShape9.X2 = 613
        Me.LineShape9.Y1 = 371
        Me.LineShape9.Y2 = 371
        '
        'LineShape8
        '
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 8
        Me.LineShape8.X2 = 613
        Me.LineShape8.Y1 = 332
        Me.LineShape8.Y2 = 332
        '
        'LineShape7
        '
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 8
        Me.LineShape7.X2 = 613
        Me.LineShape7.Y1 = 291
        Me.LineShape7.Y2 = 291
        '
        'LineShape6
        '
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 8
        Me.LineShape6.X2 = 613
        Me.LineShape6.Y1 = 249
        Me.LineShape6.Y2 = 249
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 8
        Me.LineShape5.X2 = 613
        Me.LineShape5.Y1 = 205
        Me.LineShape5.Y2 = 205
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 8
        Me.LineShape4.X2 = 613
        Me.LineShape4.Y1 = 168
        Me.LineShape4.Y2 = 168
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
        'frmASFORMCHRR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(678, 691)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancelTop)
        Me.Controls.Add(Me.btnOKTop)
        Me.Name = "frmASFORMCHRR"
        Me.Text = "Cytology and Histology Results Review"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancelTop As System.Windows.Forms.Button
    Friend WithEvents btnOKTop As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cbcrasch As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrother As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrunsat As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrhsil As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrcanc As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrlsil As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrascus As System.Windows.Forms.CheckBox
    Friend WithEvents cbcrneg As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents txtcrcom As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents cbmprf6m As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbmpaddtr As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents cbmpscrai As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbmpri3m As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents cbmpscrap As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents cbmpri48ap As System.Windows.Forms.CheckBox
    Friend WithEvents cbmpri48ai As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents cbmpri48hp As System.Windows.Forms.CheckBox
    Friend WithEvents cbmpri48hi As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbmporap As System.Windows.Forms.CheckBox
    Friend WithEvents cbmporai As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents cbmpri48fp As System.Windows.Forms.CheckBox
    Friend WithEvents cbmpri48fi As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LineShape8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents cbmpri8fup As System.Windows.Forms.CheckBox
    Friend WithEvents cbmpri8fui As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LineShape9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents cbmpri8imp As System.Windows.Forms.CheckBox
    Friend WithEvents cbmpri8imi As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LineShape10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LineShape11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents txtaddcom As System.Windows.Forms.RichTextBox
End Class
