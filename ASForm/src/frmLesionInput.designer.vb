<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLesionInput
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLesionInput))
    Me.btnShowPreviousLesions = New System.Windows.Forms.Button()
    Me.btnCancelTop = New System.Windows.Forms.Button()
    Me.btnOKTop = New System.Windows.Forms.Button()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.SoAnnotationChartControl1 = New SOAnnotationChartControl.SOAnnotationChartControl()
    Me.Panel1.SuspendLayout
    Me.SuspendLayout
    '
    'btnShowPreviousLesions
    '
    Me.btnShowPreviousLesions.Location = New System.Drawing.Point(596, 636)
    Me.btnShowPreviousLesions.Name = "btnShowPreviousLesions"
    Me.btnShowPreviousLesions.Size = New System.Drawing.Size(95, 47)
    Me.btnShowPreviousLesions.TabIndex = 95
    Me.btnShowPreviousLesions.Text = "Show Previous Lesions"
    Me.btnShowPreviousLesions.UseVisualStyleBackColor = true
    '
    'btnCancelTop
    '
    Me.btnCancelTop.Location = New System.Drawing.Point(13, 12)
    Me.btnCancelTop.Name = "btnCancelTop"
    Me.btnCancelTop.Size = New System.Drawing.Size(75, 23)
    Me.btnCancelTop.TabIndex = 97
    Me.btnCancelTop.Text = "Cancel"
    Me.btnCancelTop.UseVisualStyleBackColor = true
    '
    'btnOKTop
    '
    Me.btnOKTop.Location = New System.Drawing.Point(547, 12)
    Me.btnOKTop.Name = "btnOKTop"
    Me.btnOKTop.Size = New System.Drawing.Size(75, 23)
    Me.btnOKTop.TabIndex = 96
    Me.btnOKTop.Text = "OK"
    Me.btnOKTop.UseVisualStyleBackColor = true
    '
    'Panel1
    '
    Me.Panel1.AutoScroll = true
    Me.Panel1.Controls.Add(Me.btnShowPreviousLesions)
    Me.Panel1.Controls.Add(Me.SoAnnotationChartControl1)
    Me.Panel1.Location = New System.Drawing.Point(10, 41)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(714, 547)
    Me.Panel1.TabIndex = 98
    '
    'SoAnnotationChartControl1
    '
    Me.SoAnnotationChartControl1.isInTreatmentArm = false
    Me.SoAnnotationChartControl1.isNewDoc = false
    Me.SoAnnotationChartControl1.Location = New System.Drawing.Point(3, 3)
    Me.SoAnnotationChartControl1.Name = "SoAnnotationChartControl1"
    Me.SoAnnotationChartControl1.Size = New System.Drawing.Size(689, 874)
    Me.SoAnnotationChartControl1.TabIndex = 1
    '
    'frmLesionInput
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(729, 600)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.btnCancelTop)
    Me.Controls.Add(Me.btnOKTop)
    Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
    Me.Name = "frmLesionInput"
    Me.Text = "Lesion Input"
    Me.Panel1.ResumeLayout(false)
    Me.ResumeLayout(false)

End Sub
    Friend WithEvents btnShowPreviousLesions As System.Windows.Forms.Button
    Friend WithEvents btnCancelTop As System.Windows.Forms.Button
    Friend WithEvents btnOKTop As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SoAnnotationChartControl1 As SOAnnotationChartControl.SOAnnotationChartControl
End Class
