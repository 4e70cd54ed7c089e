' Declares the controls of a Windows Forms dialog and a few fields that hold its state. Most
' inputs are radio-button pairs, groups of check boxes and rich text boxes for free text, arranged
' in numbered group boxes, plus one button. Every control is declared WithEvents, so a method in
' any part of this partial class can handle its events through a Handles clause. The public fields
' let calling code pass in or read values, while mvar_NewDoc stays private.
Imports SOAnnotationChartControl
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmASFORMIVTFTA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents cbhraahem As System.Windows.Forms.CheckBox
    Friend WithEvents cbhraasw As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A RichTextBox exposes its plain text through Text and its formatted content through Rtf, so
    ''' code reading it must pick the matching property.
    ''' </summary>
    Friend WithEvents txthraaoth As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' Radio buttons that share one parent container and keep AutoCheck on clear each other, so at
    ''' most one per container is checked.
    ''' </summary>
    Friend WithEvents rbhraan As System.Windows.Forms.RadioButton
    Friend WithEvents rbhraay As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Because this is a WithEvents field, assigning a new button to it moves any Handles-bound
    ''' Click handler to the new instance.
    ''' </summary>
    Friend WithEvents btnLesions As System.Windows.Forms.Button
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents rbhrapn As System.Windows.Forms.RadioButton
    Friend WithEvents rbhrapy As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents rbinndnc As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents txtinnoth As System.Windows.Forms.RichTextBox
    Friend WithEvents rbinnn As System.Windows.Forms.RadioButton
    Friend WithEvents rbinny As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents txtdnfpod As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' Unlike the radio buttons, any number of these check boxes can be checked at the same time.
    ''' </summary>
    Friend WithEvents chdnfpod As System.Windows.Forms.CheckBox
    Friend WithEvents chdnhm As System.Windows.Forms.CheckBox
    Friend WithEvents chdngran As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This radio button sits among check boxes, so it excludes only radio buttons in its own
    ''' container and leaves the check boxes alone.
    ''' </summary>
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
    ''' A String field starts as Nothing until something assigns it.
    ''' </summary>
    Public Key As String
    ''' <summary>
    ''' Boolean fields start as False, so editing stays off unless a caller sets this.
    ''' </summary>
    Public CanEdit As Boolean
    ''' <summary>
    ''' Private, so only code inside this class can read or change it; it also starts as False.
    ''' </summary>
    Private mvar_NewDoc As Boolean
    ''' <summary>
    ''' Public and starting as False, so outside code sees False until something sets it.
    ''' </summary>
    Public Quit As Boolean

End Class
