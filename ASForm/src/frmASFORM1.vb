' Declares, as one part of a partial Windows Forms class, the controls of a data-entry form and a
' few state fields that other code can read and write. The inputs are mostly radio buttons,
' checkboxes and rich text boxes. Many are declared in runs of a group box, a rich text box, two
' radio buttons and a checkbox. The WithEvents declarations let handlers in other parts of the
' class attach through Handles clauses. The public flags, the diagram list and its index are open
' to any caller, which can set them before showing the form and read them afterwards. The Imports
' line brings the chart control's type into scope for these declarations.
Imports SOAnnotationChartControl.SOAnnotationChartControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmASFORM1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is Friend, so any code in the same assembly can read or replace it. Each
    ''' is also WithEvents, so assigning a new control to the field detaches Handles-bound handlers
    ''' from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    Friend WithEvents btnManagementPlan As System.Windows.Forms.Button
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    Friend WithEvents rtInstructions1 As System.Windows.Forms.RichTextBox
    Friend WithEvents lblInstructions1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents rbcondytrn As System.Windows.Forms.RadioButton
    Friend WithEvents rbcondytry As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents txtcomment As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents rbrndassam As System.Windows.Forms.RadioButton
    Friend WithEvents rbrndasstr As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rblchngno As System.Windows.Forms.RadioButton
    Friend WithEvents rblchngyes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents txtlchngs As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A DateTimePicker always holds some date in its Value, so this field cannot by itself record
    ''' that no date was given. The same holds for mtxtdate further down.
    ''' </summary>
    Friend WithEvents mtxtfolup As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbsesfn As System.Windows.Forms.RadioButton
    Friend WithEvents rbsesfy As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbsesuscan As System.Windows.Forms.RadioButton
    Friend WithEvents rbsesuscay As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbseconhsn As System.Windows.Forms.RadioButton
    Friend WithEvents rbseconhsy As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Eight runs follow, from GroupBox25 through GroupBox13, each made of a group box, a rich text
    ''' box, two radio buttons and a checkbox with a shared name stem. The declarations link the
    ''' members of a run only by their names, so which checkbox governs which text box depends
    ''' entirely on the code that uses them.
    ''' </summary>
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents txtosigcfbl As System.Windows.Forms.RichTextBox
    Friend WithEvents rbosigcfblp As System.Windows.Forms.RadioButton
    Friend WithEvents rbosigcfbli As System.Windows.Forms.RadioButton
    Friend WithEvents cbosigcfbl As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents txtosiothd As System.Windows.Forms.RichTextBox
    Friend WithEvents rbosiothp As System.Windows.Forms.RadioButton
    Friend WithEvents rbosiothi As System.Windows.Forms.RadioButton
    Friend WithEvents cbosioth As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents txtosiexcd As System.Windows.Forms.RichTextBox
    Friend WithEvents rbosiexcp As System.Windows.Forms.RadioButton
    Friend WithEvents rbosiexci As System.Windows.Forms.RadioButton
    Friend WithEvents cbosiexc As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents txtosihsvd As System.Windows.Forms.RichTextBox
    Friend WithEvents rbosihsvp As System.Windows.Forms.RadioButton
    Friend WithEvents rbosihsvi As System.Windows.Forms.RadioButton
    Friend WithEvents cbosihsv As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents txtosiscrd As System.Windows.Forms.RichTextBox
    Friend WithEvents rbosiscrp As System.Windows.Forms.RadioButton
    Friend WithEvents rbosiscri As System.Windows.Forms.RadioButton
    Friend WithEvents cbosiscr As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents txtosifstd As System.Windows.Forms.RichTextBox
    Friend WithEvents rbosifstp As System.Windows.Forms.RadioButton
    Friend WithEvents rbosifsti As System.Windows.Forms.RadioButton
    Friend WithEvents cbosifst As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents txtosifisd As System.Windows.Forms.RichTextBox
    Friend WithEvents rbosifisp As System.Windows.Forms.RadioButton
    Friend WithEvents rbosifisi As System.Windows.Forms.RadioButton
    Friend WithEvents cbosifis As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents txtosihemd As System.Windows.Forms.RichTextBox
    Friend WithEvents rbosihemp As System.Windows.Forms.RadioButton
    Friend WithEvents rbosihemi As System.Windows.Forms.RadioButton
    Friend WithEvents cbosihem As System.Windows.Forms.CheckBox
    Friend WithEvents rbosino As System.Windows.Forms.RadioButton
    Friend WithEvents rbosiyes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbhrano As System.Windows.Forms.RadioButton
    Friend WithEvents rbhrayes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents txthraothe As System.Windows.Forms.RichTextBox
    Friend WithEvents cbhraprola As System.Windows.Forms.CheckBox
    Friend WithEvents cbhrableed As System.Windows.Forms.CheckBox
    Friend WithEvents cbhrastool As System.Windows.Forms.CheckBox
    Friend WithEvents cbhradiffu As System.Windows.Forms.CheckBox
    Friend WithEvents cbhrapaint As System.Windows.Forms.CheckBox
    Friend WithEvents cbhrahemor As System.Windows.Forms.CheckBox
    Friend WithEvents cbhraswell As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' This choice has three radio buttons rather than two, as do the rbdrnrml and rbsp sets. A
    ''' radio button starts with Checked set to False unless something sets it, so code reading
    ''' these sets must also handle the case where none is checked.
    ''' </summary>
    Friend WithEvents rbindnc As System.Windows.Forms.RadioButton
    Friend WithEvents rbinno As System.Windows.Forms.RadioButton
    Friend WithEvents rbinyes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents txtinspeci As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cbdrprnor As System.Windows.Forms.CheckBox
    Friend WithEvents rbdrnrmlna As System.Windows.Forms.RadioButton
    Friend WithEvents rbdrnrmlno As System.Windows.Forms.RadioButton
    Friend WithEvents rbdrnrmlye As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtdrdescr As System.Windows.Forms.RichTextBox
    Friend WithEvents cbdrsuspca As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtdrother As System.Windows.Forms.RichTextBox
    Friend WithEvents cbdrhardma As System.Windows.Forms.CheckBox
    Friend WithEvents cbdrulcer As System.Windows.Forms.CheckBox
    Friend WithEvents cbdrindura As System.Windows.Forms.CheckBox
    Friend WithEvents cbdrthicke As System.Windows.Forms.CheckBox
    Friend WithEvents cbdrgranul As System.Windows.Forms.CheckBox
    Friend WithEvents cbdrwarty As System.Windows.Forms.CheckBox
    Friend WithEvents cbdranalpa As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents txtspother As System.Windows.Forms.RichTextBox
    Friend WithEvents cbsppainra As System.Windows.Forms.CheckBox
    Friend WithEvents cbsppainbo As System.Windows.Forms.CheckBox
    Friend WithEvents cbsplprep As System.Windows.Forms.CheckBox
    Friend WithEvents cbspbleedi As System.Windows.Forms.CheckBox
    Friend WithEvents cbspitchin As System.Windows.Forms.CheckBox
    Friend WithEvents cbspirrita As System.Windows.Forms.CheckBox
    Friend WithEvents cbsppaind As System.Windows.Forms.CheckBox
    Friend WithEvents rbspna As System.Windows.Forms.RadioButton
    Friend WithEvents rbspno As System.Windows.Forms.RadioButton
    Friend WithEvents rbspyes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents rbanswna As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents txtansspec As System.Windows.Forms.RichTextBox
    Friend WithEvents rbanswn As System.Windows.Forms.RadioButton
    Friend WithEvents rbanswy As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' When nothing has been chosen, a ComboBox reports a SelectedIndex of -1 and a SelectedItem of
    ''' Nothing, so readers of this field should test for both.
    ''' </summary>
    Friend WithEvents ddlExaminer1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblVisitNumber As System.Windows.Forms.Label
    ''' <summary>
    ''' This is a plain TextBox, so its value is text, and nothing in its type restricts input to
    ''' digits.
    ''' </summary>
    Friend WithEvents txtVisitNumber As System.Windows.Forms.TextBox
    Friend WithEvents mtxtdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtstudyid As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

    ''' <summary>
    ''' A String field left unassigned is Nothing rather than an empty string, so comparisons and
    ''' concatenations involving it should allow for that.
    ''' </summary>
    Public Key As String

    ''' <summary>
    ''' A Boolean field defaults to False, so a new instance counts as not editable until a caller
    ''' sets this to True.
    ''' </summary>
    Public CanEdit As Boolean       'can edit data on this form instance

    'Flag to determine if procedures data are new
    Private mvar_NewDoc As Boolean

    'Flag used when the quit button is pressed
    Public Quit As Boolean

    'Flag which indicates Cancel button was pressed
    Public Cancel As Boolean

    ''' <summary>
    ''' The diagram list is public and paired with _diagramIndex below. The index has meaning only
    ''' against whatever list is assigned here, so reassigning one field without the other can leave
    ''' them out of step.
    ''' </summary>
    Public diagramList As SOANNOptions

    'Which index in the diagramList is this form editing?
    Public _diagramIndex As Integer
    ''' <summary>
    ''' The field initializer creates a new chart control for each form instance while the
    ''' constructor runs, after the base Form constructor and before the rest of the constructor
    ''' body. Unlike the Friend controls above, it is Private and not WithEvents. Code outside this
    ''' class cannot reach it, and its events can be handled only through AddHandler.
    ''' </summary>
    Private SOAnnotationChartControl1 As New SOAnnotationChartControl.SOAnnotationChartControl

End Class
