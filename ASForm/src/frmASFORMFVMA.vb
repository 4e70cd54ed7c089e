' Declares the controls and public state of a designer-generated form: yes/no radio-button pairs
' in group boxes, some with a rich text box, plus fields that other code reads or sets. The
' constructor builds the controls through InitializeComponent. Dispose tears them down in a fixed
' order: shape container, then components, then the base form.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.PowerPacks
Imports SOAnnotationChartControl
Imports Newtonsoft.Json
Imports System.Collections.Generic

Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmASFORMFVMA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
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

    Public Key As String
    Public CanEdit As Boolean
    Dim mvar_NewDoc As Boolean
    Public Quit As Boolean
    ''' <summary>
    ''' Cancel is set to False explicitly, while Quit and CanEdit start at the Boolean default, also
    ''' False.
    ''' </summary>
    Public Cancel As Boolean = False

    Public diagramList As New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions
    ''' <summary>
    ''' Starts at -1, outside any zero-based index, so no entry of diagramList is chosen until code
    ''' sets it.
    ''' </summary>
    Public _diagramIndex As Integer = -1

    Private SOAnnotationChartControl1 As New SOAnnotationChartControl.SOAnnotationChartControl()
    'Needed for coming from the Cytology Form
    Public gotoCytology As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                ' Runs only on explicit disposal, before components. If it throws, the Finally
                ' block still reaches MyBase.Dispose.
                mdlMain.DisposeShapeContainer(ShapeContainer1)
            End If
            ' components can be Nothing, so it is checked before Dispose is called.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
