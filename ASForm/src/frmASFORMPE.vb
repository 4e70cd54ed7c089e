' Declares one form's designer fields: pairs of radio buttons, each pair with a RichTextBox inside
' a GroupBox, plus one GroupBox holding three radio buttons. It also holds public fields for a key
' and for edit and exit flags. The constructor builds the controls, and Dispose releases the
' component container before the base form cleans up.
Imports System.Data.OleDb
Imports System.Data.DataRow
Imports System.Data.DataTable
Imports System.Data.OleDb.OleDbDataAdapter
Imports System.Exception
Imports System.DateTime
Imports System.Net.NetworkInformation.NetworkInterface

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmASFORMPE
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers in this partial class attach to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents rbcarna As System.Windows.Forms.RadioButton
    Friend WithEvents rbcarnor As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents txtauscom As System.Windows.Forms.RichTextBox
    Friend WithEvents rbausna As System.Windows.Forms.RadioButton
    Friend WithEvents rbausnor As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtneccom As System.Windows.Forms.RichTextBox
    Friend WithEvents rbnecna As System.Windows.Forms.RadioButton
    Friend WithEvents rbnecnor As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtmoucom As System.Windows.Forms.RichTextBox
    Friend WithEvents rbmouna As System.Windows.Forms.RadioButton
    Friend WithEvents rbmounor As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtheadcom As System.Windows.Forms.RichTextBox
    Friend WithEvents rbheadna As System.Windows.Forms.RadioButton
    Friend WithEvents rbheadnor As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents txtskcom As System.Windows.Forms.RichTextBox
    Friend WithEvents rbskna As System.Windows.Forms.RadioButton
    Friend WithEvents rbsknor As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' This set has three radio buttons instead of a pair, so it allows one of three choices.
    ''' </summary>
    Friend WithEvents rbpepno As System.Windows.Forms.RadioButton
    Friend WithEvents rbpeptarg As System.Windows.Forms.RadioButton
    Friend WithEvents rbpepcom As System.Windows.Forms.RadioButton

#Region "Methods"
    ''' <summary>
    ''' Cancel starts as False explicitly; the other fields start at the language defaults, which
    ''' are Nothing for Key and False for the Booleans.
    ''' </summary>
    Public Key As String
    Public CanEdit As Boolean
    Private mvar_NewDoc As Boolean
    Public Quit As Boolean
    Public Cancel As Boolean = False

#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because every control field stays Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs even if components.Dispose throws.
        Try
            ' AndAlso skips the container when disposing is False or when components was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
