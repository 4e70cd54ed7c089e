' Partial designer half of a Windows Forms form: the constructor builds its controls through
' InitializeComponent, and Dispose releases the shape container and component list. It declares
' two groups of paired radio buttons and a rich text box, plus public flags and an annotation
' chart options object that other code reads and sets.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmASFORM6MMA
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs even if releasing the shape
        ' container or components throws.
        Try
            If disposing Then
                Call DisposeShapeContainer(ShapeContainer1)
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

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbrtyhsiln As System.Windows.Forms.RadioButton
    Friend WithEvents rbrtyhsily As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtrtnhsil As System.Windows.Forms.RichTextBox
    Friend WithEvents rbrtnhsiln As System.Windows.Forms.RadioButton
    Friend WithEvents rbrtnhsily As System.Windows.Forms.RadioButton

    Public CanEdit As Boolean
    Dim mvar_NewDoc As Boolean
    Public Quit As Boolean
    Public Cancel As Boolean = False
    Public diagramList As New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions
    ''' <summary>
    ''' Starts at -1, which is not a valid zero-based index.
    ''' </summary>
    Public _diagramIndex As Integer = -1
    ''' <summary>
    ''' Field initializers run before the constructor body, so this instance exists before
    ''' InitializeComponent is called.
    ''' </summary>
    Dim SOAnnotationChartControl1 As New SOAnnotationChartControl.SOAnnotationChartControl

End Class
