<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTest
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
        Me.SuspendLayout()
        '
        'SoAnnotationChartControl1
        '
        Me.SoAnnotationChartControl1.g_ManagerApplication = Nothing
        Me.SoAnnotationChartControl1.gcn_SO = Nothing
        Me.SoAnnotationChartControl1.isInTreatmentArm = False
        Me.SoAnnotationChartControl1.isNewDoc = False
        Me.SoAnnotationChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.SoAnnotationChartControl1.Name = "SoAnnotationChartControl1"
        Me.SoAnnotationChartControl1.Size = New System.Drawing.Size(684, 865)
        Me.SoAnnotationChartControl1.TabIndex = 0
        '
        'frmTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 757)
        Me.Controls.Add(Me.SoAnnotationChartControl1)
        Me.Name = "frmTest"
        Me.Text = "frmTest"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SoAnnotationChartControl1 As SOAnnotationChartControl.SOAnnotationChartControl
End Class
