<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExtendedCategory
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExtendedCategory))
    Me.tbText = New System.Windows.Forms.RichTextBox()
    Me.chP = New System.Windows.Forms.ColumnHeader()
    Me.btnInsert = New System.Windows.Forms.Button()
    Me.btnDown = New System.Windows.Forms.Button()
    Me.btnUp = New System.Windows.Forms.Button()
    Me.btnDel = New System.Windows.Forms.Button()
    Me.btnNew = New System.Windows.Forms.Button()
    Me.btnSave = New System.Windows.Forms.Button()
    Me.btnOK = New System.Windows.Forms.Button()
    Me.lvNav = New System.Windows.Forms.ListView()
    Me.SuspendLayout()
    '
    'tbText
    '
    Me.tbText.Location = New System.Drawing.Point(6, 167)
    Me.tbText.MaxLength = 32767
    Me.tbText.Name = "tbText"
    Me.tbText.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
    Me.tbText.Size = New System.Drawing.Size(540, 236)
    Me.tbText.TabIndex = 19
    Me.tbText.Text = ""
    '
    'chP
    '
    Me.chP.Text = "Paragraph"
    Me.chP.Width = 504
    '
    'btnInsert
    '
    Me.btnInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnInsert.Enabled = False
    Me.btnInsert.Location = New System.Drawing.Point(118, 411)
    Me.btnInsert.Name = "btnInsert"
    Me.btnInsert.Size = New System.Drawing.Size(80, 24)
    Me.btnInsert.TabIndex = 26
    Me.btnInsert.Text = "Insert"
    '
    'btnDown
    '
    Me.btnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnDown.Enabled = False
    Me.btnDown.Image = CType(resources.GetObject("btnDown.Image"), System.Drawing.Image)
    Me.btnDown.Location = New System.Drawing.Point(518, 131)
    Me.btnDown.Name = "btnDown"
    Me.btnDown.Size = New System.Drawing.Size(28, 28)
    Me.btnDown.TabIndex = 25
    '
    'btnUp
    '
    Me.btnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnUp.Enabled = False
    Me.btnUp.Image = CType(resources.GetObject("btnUp.Image"), System.Drawing.Image)
    Me.btnUp.Location = New System.Drawing.Point(518, 11)
    Me.btnUp.Name = "btnUp"
    Me.btnUp.Size = New System.Drawing.Size(28, 28)
    Me.btnUp.TabIndex = 24
    '
    'btnDel
    '
    Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnDel.Enabled = False
    Me.btnDel.Location = New System.Drawing.Point(206, 411)
    Me.btnDel.Name = "btnDel"
    Me.btnDel.Size = New System.Drawing.Size(80, 24)
    Me.btnDel.TabIndex = 23
    Me.btnDel.Text = "Delete"
    '
    'btnNew
    '
    Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnNew.Location = New System.Drawing.Point(290, 411)
    Me.btnNew.Name = "btnNew"
    Me.btnNew.Size = New System.Drawing.Size(80, 24)
    Me.btnNew.TabIndex = 22
    Me.btnNew.Text = "New"
    '
    'btnSave
    '
    Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnSave.Enabled = False
    Me.btnSave.Location = New System.Drawing.Point(378, 411)
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Size = New System.Drawing.Size(80, 24)
    Me.btnSave.TabIndex = 21
    Me.btnSave.Text = "Save"
    '
    'btnOK
    '
    Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnOK.Location = New System.Drawing.Point(466, 411)
    Me.btnOK.Name = "btnOK"
    Me.btnOK.Size = New System.Drawing.Size(80, 24)
    Me.btnOK.TabIndex = 20
    Me.btnOK.Text = "Close"
    '
    'lvNav
    '
    Me.lvNav.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lvNav.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chP})
    Me.lvNav.FullRowSelect = True
    Me.lvNav.GridLines = True
    Me.lvNav.HideSelection = False
    Me.lvNav.Location = New System.Drawing.Point(6, 11)
    Me.lvNav.MultiSelect = False
    Me.lvNav.Name = "lvNav"
    Me.lvNav.Size = New System.Drawing.Size(512, 148)
    Me.lvNav.TabIndex = 18
    Me.lvNav.UseCompatibleStateImageBehavior = False
    Me.lvNav.View = System.Windows.Forms.View.Details
    '
    'frmExtendedCategory
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(552, 446)
    Me.Controls.Add(Me.tbText)
    Me.Controls.Add(Me.btnInsert)
    Me.Controls.Add(Me.btnDown)
    Me.Controls.Add(Me.btnUp)
    Me.Controls.Add(Me.btnDel)
    Me.Controls.Add(Me.btnNew)
    Me.Controls.Add(Me.btnSave)
    Me.Controls.Add(Me.btnOK)
    Me.Controls.Add(Me.lvNav)
    Me.Name = "frmExtendedCategory"
    Me.Text = "frmExtendedCategory"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents tbText As System.Windows.Forms.RichTextBox
  Friend WithEvents chP As System.Windows.Forms.ColumnHeader
  Friend WithEvents btnInsert As System.Windows.Forms.Button
  Friend WithEvents btnDown As System.Windows.Forms.Button
  Friend WithEvents btnUp As System.Windows.Forms.Button
  Friend WithEvents btnDel As System.Windows.Forms.Button
  Friend WithEvents btnNew As System.Windows.Forms.Button
  Friend WithEvents btnSave As System.Windows.Forms.Button
  Friend WithEvents btnOK As System.Windows.Forms.Button
  Friend WithEvents lvNav As System.Windows.Forms.ListView
End Class
