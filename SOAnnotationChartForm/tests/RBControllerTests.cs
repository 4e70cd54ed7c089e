/*
 * Checks that RBController enables or disables linked controls from the radio buttons or check
 * boxes it watches, and that clearDisabledFields blanks disabled fields. A controller takes a list
 * of enabling buttons and a list of disabling ones. Controls registered through AddControl or
 * AddControlsFromGroupBox take their state at once from the current button states, then follow
 * each change.
 */
using System.Collections.Generic;
using System.Windows.Forms;
using Xunit;

public class RBControllerTests
{
    [Fact]
    public void AnEnableButtonEnablesTheControlsAndADisableButtonDisablesThem()
    {
        RadioButton yes = new RadioButton(), no = new RadioButton();
        var detail = new TextBox();
        // Right after AddControl, with no button checked, the detail box is already disabled.
        new RBController(new List<RadioButton> { yes }, new List<RadioButton> { no }).AddControl(detail);
        Assert.False(detail.Enabled);
        yes.Checked = true;
        Assert.True(detail.Enabled);
        no.Checked = true;
        Assert.False(detail.Enabled);
    }

    [Fact]
    public void ACheckBoxLinkedToTwoControllersSwitchesBoth()
    {
        var other = new CheckBox();
        TextBox first = new TextBox(), second = new TextBox();
        // Both controllers watch the same check box, so one change switches both text boxes.
        new RBController(new List<CheckBox> { other }, new List<CheckBox>()).AddControl(first);
        new RBController(new List<CheckBox> { other }, new List<CheckBox>()).AddControl(second);
        other.Checked = true;
        Assert.True(first.Enabled && second.Enabled);
        other.Checked = false;
        Assert.False(first.Enabled || second.Enabled);
    }

    [Fact]
    public void AGroupBoxLinksTheChosenKindsButNotTheQuestionsOwnAnswers()
    {
        // A question (yes/no/n.a. in the box) whose details sit beside the answers and in an inner box.
        RadioButton yes = new RadioButton(), no = new RadioButton(), na = new RadioButton(), intra = new RadioButton();
        var finding = new CheckBox();
        var comment = new TextBox();
        var notes = new RichTextBox();
        var inner = new GroupBox();
        inner.Controls.AddRange(new Control[] { intra, notes });
        var box = new GroupBox();
        box.Controls.AddRange(new Control[] { yes, no, na, finding, comment, inner });

        // The eight flags choose which kinds of control inside the box are linked. With these, the
        // check box and the inner box's radio button follow yes, while the box's own answers, the
        // text box and the notes stay enabled.
        new RBController(new List<RadioButton> { yes }, new List<RadioButton>())
            .AddControlsFromGroupBox(box, true, true, true, false, false, false, false, true);
        Assert.True(yes.Enabled && no.Enabled && na.Enabled && comment.Enabled && notes.Enabled);
        Assert.False(finding.Enabled || intra.Enabled);
        yes.Checked = true;
        Assert.True(finding.Enabled && intra.Enabled);

        // A second controller with other flags links the text box to the unchecked finding, which
        // disables it.
        new RBController(new List<CheckBox> { finding }, new List<CheckBox>())
            .AddControlsFromGroupBox(box, false, true, false, true, false, false, false, true);
        Assert.True(finding.Enabled && notes.Enabled);
        Assert.False(comment.Enabled);
    }

    [Fact]
    public void DisabledFieldsAreBlankedBeforeASave()
    {
        var form = new Form();
        var off = new GroupBox { Enabled = false };
        CheckBox offTick = new CheckBox { Checked = true }, onTick = new CheckBox { Checked = true };
        TextBox offText = new TextBox { Text = "old" }, onText = new TextBox { Text = "kept" };
        var offPick = new DateTimePicker { ShowCheckBox = true, Checked = true };
        off.Controls.AddRange(new Control[] { offTick, offText, offPick });
        form.Controls.AddRange(new Control[] { off, onTick, onText });

        // Controls inside a disabled group box count as disabled: their ticks, text and date check
        // are cleared, while enabled controls keep their values.
        RBController.clearDisabledFields(form.Controls);
        Assert.False(offTick.Checked || offPick.Checked);
        Assert.Equal("", offText.Text);
        Assert.True(onTick.Checked);
        Assert.Equal("kept", onText.Text);
    }
}
