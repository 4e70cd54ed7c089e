' A Windows Forms dialog class declared for the designer. It holds several group boxes, each with
' a yes/no radio-button pair, some with a rich text box for free text, and one with a set of
' checkboxes. Public fields carry the form's state to and from its caller: a key, an edit
' permission flag, quit and cancel flags, annotation options and a diagram index. Disposal cleans
' up the shape container and the designer's component list.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmASFORM6MTA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets handlers bind to their events through Handles clauses;
    ''' each stays Nothing until InitializeComponent creates it.
    ''' </summary>
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents txtdnother As System.Windows.Forms.RichTextBox
    Friend WithEvents rbdnn As System.Windows.Forms.RadioButton
    Friend WithEvents rbdny As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbaspna As System.Windows.Forms.RadioButton
    Friend WithEvents chaspother As System.Windows.Forms.CheckBox
    Friend WithEvents chasppdras As System.Windows.Forms.CheckBox
    Friend WithEvents chasppdbm As System.Windows.Forms.CheckBox
    Friend WithEvents chasplure As System.Windows.Forms.CheckBox
    Friend WithEvents chaspbleed As System.Windows.Forms.CheckBox
    Friend WithEvents chaspitch As System.Windows.Forms.CheckBox
    Friend WithEvents chaspirrit As System.Windows.Forms.CheckBox
    Friend WithEvents chasppord As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtaspoth As System.Windows.Forms.RichTextBox
    Friend WithEvents rbaspn As System.Windows.Forms.RadioButton
    Friend WithEvents rbaspy As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtanswab As System.Windows.Forms.RichTextBox
    Friend WithEvents rbanswabn As System.Windows.Forms.RadioButton
    Friend WithEvents rbanswaby As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbrhpvvn As System.Windows.Forms.RadioButton
    Friend WithEvents rbrhpvvy As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbrtyhsiln As System.Windows.Forms.RadioButton
    Friend WithEvents rbrtyhsily As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtrtnhsil As System.Windows.Forms.RichTextBox
    Friend WithEvents rbrtnhsiln As System.Windows.Forms.RadioButton
    Friend WithEvents rbrtnhsily As System.Windows.Forms.RadioButton

    Public Key As String
    Public CanEdit As Boolean

    'Protect New Document Boolean
    Dim mvar_NewDoc As Boolean
    Public Quit As Boolean
    ''' <summary>
    ''' Cancel starts False, so a caller reading it after the form closes sees False unless code
    ''' sets it.
    ''' </summary>
    Public Cancel As Boolean = False
    ''' <summary>
    ''' Created with the form, so callers can read or fill these options without a Nothing check.
    ''' </summary>
    Public diagramList As New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions

    'Annotation Chart Index (-1 = New Note, other = Edit Diagram Note)
    Public _diagramIndex As Integer = -1

    ''' <summary>
    ''' Each form instance gets its own private chart control, separate from any control placed on
    ''' the form.
    ''' </summary>
    Dim SOAnnotationChartControl1 As New SOAnnotationChartControl.SOAnnotationChartControl

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents controls exist before any code touches
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if cleaning up the shape container or
        ' the components throws.
        Try
            ' Only an explicit Dispose (disposing = True) releases managed members; a finalizer
            ' call skips them.
            If disposing Then DisposeShapeContainer(ShapeContainer1)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
