<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReviewLesionDraw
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
        Me.SoAnnotationChartControl1 = New SOAnnotationChartControl.SOAnnotationChartControl()
        Me.grpInstructions = New System.Windows.Forms.GroupBox()
        Me.txtInstructions = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.grpInstructions.SuspendLayout()
        Me.SuspendLayout()
        '
        'SoAnnotationChartControl1
        '
        Me.SoAnnotationChartControl1.Location = New System.Drawing.Point(12, 77)
        Me.SoAnnotationChartControl1.Name = "SoAnnotationChartControl1"
        Me.SoAnnotationChartControl1.Size = New System.Drawing.Size(748, 1199)
        Me.SoAnnotationChartControl1.TabIndex = 1
        '
        'grpInstructions
        '
        Me.grpInstructions.Controls.Add(Me.txtInstructions)
        Me.grpInstructions.Location = New System.Drawing.Point(12, 0)
        Me.grpInstructions.Name = "grpInstructions"
        Me.grpInstructions.Size = New System.Drawing.Size(738, 71)
        Me.grpInstructions.TabIndex = 1
        Me.grpInstructions.TabStop = false
        Me.grpInstructions.Text = "Instructions"
        '
        'txtInstructions
        '
        Me.txtInstructions.BackColor = System.Drawing.SystemColors.Control
        Me.txtInstructions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInstructions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtInstructions.Location = New System.Drawing.Point(6, 19)
        Me.txtInstructions.Multiline = true
        Me.txtInstructions.Name = "txtInstructions"
        Me.txtInstructions.ReadOnly = true
        Me.txtInstructions.Size = New System.Drawing.Size(726, 46)
        Me.txtInstructions.TabIndex = 0
        Me.txtInstructions.Text = "Re-draw lesion X of Y:"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"Select appropriate descriptors, and specify any new biopsies."&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"When complete, close t"& _ 
    "his window to move on to the next lesion."
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(678, 1279)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 90
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = true
        '
        'frmReviewLesionDraw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = true
        Me.ClientSize = New System.Drawing.Size(796, 730)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpInstructions)
        Me.Controls.Add(Me.SoAnnotationChartControl1)
        Me.Name = "frmReviewLesionDraw"
        Me.Text = "Review Lesion History : Draw Lesion X"
        Me.grpInstructions.ResumeLayout(false)
        Me.grpInstructions.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents SoAnnotationChartControl1 As SOAnnotationChartControl.SOAnnotationChartControl
    Friend WithEvents grpInstructions As System.Windows.Forms.GroupBox
    Friend WithEvents txtInstructions As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
