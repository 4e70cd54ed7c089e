Partial Class frmASFORMIVTFTA
    Inherits System.Windows.Forms.Form

    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public Cancel As Boolean = False
    Private components As System.ComponentModel.IContainer
    Public diagramList As SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions = _
        New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions
    Public _diagramIndex As Integer = -1
    Private SOAnnotationChartControl1 As SOAnnotationChartControl.SOAnnotationChartControl = New SOAnnotationChartControl.SOAnnotationChartControl

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then mdlMain.DisposeShapeContainer(ShapeContainer1)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
