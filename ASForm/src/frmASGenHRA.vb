<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmASGenHRA
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is Friend and WithEvents. Any code in the same assembly can read or
    ''' replace it. Assigning a new instance to the field moves this class's Handles-clause handlers
    ''' from the old control to the new one, so a control swapped out at run time stops raising into
    ''' this form.
    ''' </summary>
    Friend WithEvents rbosigcfexci As System.Windows.Forms.RadioButton
    Friend WithEvents cbosigcfexc As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' From here through the cbosigcfhem run, the fields come in runs: a GroupBox, then a
    ''' RichTextBox, two RadioButtons and a CheckBox whose names share one stem and differ only at
    ''' the end. A rename must also be made in every use and every Handles clause, or the build
    ''' fails.
    ''' </summary>
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A RichTextBox keeps formatting apart from its characters: Text returns only the plain
    ''' characters, while Rtf carries the markup. Code that saves one and later loads the other
    ''' loses or garbles the formatting.
    ''' </summary>
    Friend WithEvents txtosigcfhsvd As System.Windows.Forms.RichTextBox
    Friend WithEvents rbosigcfhsvp As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' RadioButtons only clear a checked sibling automatically while AutoCheck is True, which is
    ''' the default. With AutoCheck False, both buttons in a pair can read Checked at the same time.
    ''' </summary>
    Friend WithEvents rbosigcfhsvi As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A CheckBox never changes a radio button by itself. If ThreeState is on and the box is
    ''' Indeterminate, Checked still reads True, so code that tests only Checked treats
    ''' indeterminate as ticked.
    ''' </summary>
    Friend WithEvents cbosigcfhsv As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents txtosigcfscrd As System.Windows.Forms.RichTextBox
    Friend WithEvents rbosigcfscrp As System.Windows.Forms.RadioButton
    Friend WithEvents rbosigcfscri As System.Windows.Forms.RadioButton
    Friend WithEvents cbosigcfscr As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents txtosigcffstd As System.Windows.Forms.RichTextBox
    Friend WithEvents rbosigcffstp As System.Windows.Forms.RadioButton
    Friend WithEvents rbosigcffsti As System.Windows.Forms.RadioButton
    Friend WithEvents cbosigcffst As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents txtosigcffisd As System.Windows.Forms.RichTextBox
    Friend WithEvents rbosigcffisp As System.Windows.Forms.RadioButton
    Friend WithEvents rbosigcffisi As System.Windows.Forms.RadioButton
    Friend WithEvents cbosigcffis As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents txtosigcfhemd As System.Windows.Forms.RichTextBox
    Friend WithEvents rbosigcfhemp As System.Windows.Forms.RadioButton
    Friend WithEvents rbosigcfhemi As System.Windows.Forms.RadioButton
    Friend WithEvents cbosigcfhem As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These two buttons and each finding's inner radio pair are exclusive only if each set sits in
    ''' its own container.
    ''' </summary>
    Friend WithEvents rbosigcfno As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' When rbosigcfyes and rbosigcfno both read False, neither answer has been chosen. A reader
    ''' that tests only one button cannot tell that case from the other answer.
    ''' </summary>
    Friend WithEvents rbosigcfyes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The same three states hold for rbhraadno and rbhraadyes: yes, no, or nothing picked.
    ''' </summary>
    Friend WithEvents rbhraadno As System.Windows.Forms.RadioButton
    Friend WithEvents rbhraadyes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' txthraadother sits with seven independent CheckBoxes. Any number of them can be ticked,
    ''' including none, so code that builds a list from them must accept an empty result.
    ''' </summary>
    Friend WithEvents txthraadother As System.Windows.Forms.RichTextBox
    Friend WithEvents cbhraadprola As System.Windows.Forms.CheckBox
    Friend WithEvents cbhraadbleed As System.Windows.Forms.CheckBox
    Friend WithEvents cbhraadstool As System.Windows.Forms.CheckBox
    Friend WithEvents cbhraaddiffu As System.Windows.Forms.CheckBox
    Friend WithEvents cbhraadpaint As System.Windows.Forms.CheckBox
    Friend WithEvents cbhraadhemor As System.Windows.Forms.CheckBox
    Friend WithEvents cbhraadswell As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' A plain TextBox has no formatting, and its Text is exactly what was typed, including leading
    ''' or trailing spaces.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When a ComboBox's DropDownStyle is DropDown, the user can type a value that is not in Items.
    ''' SelectedIndex is then -1 while Text is non-empty, so the code must decide whether it wants
    ''' SelectedItem or Text.
    ''' </summary>
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The numbers in the ComboBox and Label names do not follow declaration order, and they carry
    ''' no meaning beyond telling the fields apart.
    ''' </summary>
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The order of these declarations has no effect on the screen. Placement and tab order come
    ''' from each control's Location and TabIndex.
    ''' </summary>
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox29 is followed by RichTextBox3, and RichTextBox3 follows the same Text-versus-Rtf
    ''' rule as the other rich boxes.
    ''' </summary>
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox7 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Among sibling RadioButtons in one parent with AutoCheck on, at most one of RadioButton7,
    ''' RadioButton2 and RadioButton1 reads Checked. All three can read False.
    ''' </summary>
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' ComboBox1 reports SelectedIndex -1 and SelectedItem Nothing until a choice is made. Code
    ''' reading SelectedItem must allow for Nothing.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The CheckBox fields in this stretch are independent of one another and of the nearby
    ''' ComboBoxes. Ticking one changes no other control's value.
    ''' </summary>
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox29 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox30 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' GroupBox32 is followed by seven CheckBoxes numbered downward from CheckBox23 to CheckBox17.
    ''' Any subset of them can be ticked, including none.
    ''' </summary>
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents RichTextBox4 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' CheckBox5 down to CheckBox1 are declared alternating with ComboBox24, ComboBox23 and
    ''' ComboBox22. The alternation alone does not tie a given CheckBox to a given ComboBox.
    ''' </summary>
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ComboBox31 is the last WithEvents control field. The members after it are plain fields that
    ''' raise no events and have no Handles clauses attached.
    ''' </summary>
    Friend WithEvents ComboBox31 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Key starts as Nothing until a caller sets it.
    ''' </summary>
    Public Key As String

    ''' <summary>
    ''' CanEdit starts False. It is a plain field, so setting it raises no event and changes no
    ''' control's Enabled or ReadOnly state by itself.
    ''' </summary>
    Public CanEdit As Boolean
    ''' <summary>
    ''' This flag is Private, so only this class can change it. It starts False.
    ''' </summary>
    Private mvar_NewDoc As Boolean

    ''' <summary>
    ''' Quit and Cancel are separate plain fields, and both start False. Setting either one closes
    ''' nothing and changes no DialogResult by itself.
    ''' </summary>
    Public Quit As Boolean

End Class
