' Declares the designer-managed half of a Windows Forms dialog. It holds check boxes, paired
' yes/no radio buttons, rich text boxes and group boxes, plus public fields that other code can
' read or set around the form. The constructor builds the controls through InitializeComponent.
' The remaining fields carry flags, a key and chart options alongside the controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmASFORMIVATA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so handler methods can attach through Handles clauses.
    ''' Assigning a new instance to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents txtdnfpod As System.Windows.Forms.RichTextBox
    Friend WithEvents chdnfpod As System.Windows.Forms.CheckBox
    Friend WithEvents chdnhm As System.Windows.Forms.CheckBox
    Friend WithEvents chdngran As System.Windows.Forms.CheckBox
    Friend WithEvents rbdnna As System.Windows.Forms.RadioButton
    Friend WithEvents chdnother As System.Windows.Forms.CheckBox
    Friend WithEvents chdnpabn As System.Windows.Forms.CheckBox
    Friend WithEvents chdnsfc As System.Windows.Forms.CheckBox
    Friend WithEvents chdnthick As System.Windows.Forms.CheckBox
    Friend WithEvents chdnulcfis As System.Windows.Forms.CheckBox
    Friend WithEvents chdnwn As System.Windows.Forms.CheckBox
    Friend WithEvents chdnindur As System.Windows.Forms.CheckBox
    Friend WithEvents chdnap As System.Windows.Forms.CheckBox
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

    ''' <summary>
    ''' Key starts as Nothing and CanEdit as False until something assigns them.
    ''' </summary>
    Public Key As String
    Public CanEdit As Boolean
    ''' <summary>
    ''' Being private, this flag can only be changed from inside the class. It starts as False.
    ''' </summary>
    Private mvar_NewDoc As Boolean
    ''' <summary>
    ''' The controls declared above stay Nothing until InitializeComponent creates them, so any
    ''' setup that touches a control must come after that call.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Both flags start as False: Quit by the language default and Cancel explicitly.
    ''' </summary>
    Public Quit As Boolean, Cancel As Boolean = False
    Public diagramList As New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions
    ''' <summary>
    ''' Because list positions are zero-based, -1 falls outside any of them, so the field starts
    ''' pointing at no entry.
    ''' </summary>
    Public _diagramIndex As Integer = -1
    ''' <summary>
    ''' A separate chart control instance is created with each form, independently of diagramList.
    ''' </summary>
    Private SOAnnotationChartControl1 As New SOAnnotationChartControl.SOAnnotationChartControl

End Class
