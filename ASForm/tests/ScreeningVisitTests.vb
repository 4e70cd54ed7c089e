' The screening/exam visit (frmASFORM, table ASFORM) and the randomization visit (frmASFORM1, table
' ASFORM1) as AddDocument/OpenDocument open them: saved by OK, reopened with their values.
Public Class ScreeningVisitTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new instance and so its own AddIn, released in Dispose.
    ''' </summary>
    ReadOnly run As New AddIn()

    Public Sub Dispose() Implements IDisposable.Dispose
        run.Dispose()
    End Sub

    <Fact>
    Public Sub ScreeningVisitIsSavedAndReopensWithItsValues()
        Dim form As frmASFORM = run.NewDocument("ASFORM")
        ' The form is typed as frmASFORM, so Key is read without late binding.
        Dim key As String = form.Key
        AddIn.OnForm(form, Sub()
                               form.txtstudyid.Text = "S-17"
                               form.mtxtdate.Checked = True
                               form.mtxtdate.Value = New Date(2024, 3, 5)
                               form.rbaspyes.Checked = True
                               form.cbaspitching.Checked = True
                               ' The brackets check that such characters survive the round trip.
                               form.txtaspother.Text = "itch [at night]"
                               form.rbosigcfyes.Checked = True
                               form.cbosigcffis.Checked = True
                               form.rbosigcffisp.Checked = True
                               ' rbcssesuscan is chosen, so on reopen its partner rbcssesuscay
                               ' must be unchecked.
                               form.rbcssesuscan.Checked = True
                               form.btnOKTop.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
        Assert.Equal("HRA Screening Visit", run.Value("select descript from xdoc where doc_id=? and doctype='ASFORM'", key))
        ' The chosen radio button is stored as a text value in osigcffisq.
        Assert.Equal("Perianal", run.Value("select osigcffisq from ASFORM where doc_id=?", key))
        Assert.Equal(New Date(2024, 3, 5), CDate(run.Value("select mdate from ASFORM where doc_id=?", key)))

        form = run.OpenDocument(key)
        AddIn.OnForm(form, Sub()
                               ' A screening visit opened by NewDocument hides the visit number
                               ' box; the Exam form shows and saves it.
                               Assert.False(form.txtVisitNumber.Visible)
                               Assert.Equal("S-17", form.txtstudyid.Text)
                               Assert.Equal(New Date(2024, 3, 5), form.mtxtdate.Value.Date)
                               Assert.True(form.rbaspyes.Checked)
                               Assert.True(form.cbaspitching.Checked)
                               Assert.False(form.cbaspbleedin.Checked)
                               Assert.Equal("itch [at night]", form.txtaspother.Text)
                               Assert.True(form.cbosigcffis.Checked)
                               Assert.True(form.rbosigcffisp.Checked)
                               Assert.True(form.rbcssesuscan.Checked)
                               Assert.False(form.rbcssesuscay.Checked)
                               form.btnCancelTop.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
    End Sub

    <Fact>
    Public Sub ExamFormIsCreatedFromTheHostsParamsAndReopensAsExam()
        ' AddDocument with the "Exam" parameter opens frmASFORM as the exam form. run.Open returns
        ' the form that the action opens.
        Dim form As frmASFORM = run.Open(Sub() mdlMain.AddDocument("ASFORM", "Exam", run.Folder))
        Dim key As String = form.Key
        AddIn.OnForm(form, Sub()
                               form.txtansspec.Text = "anoscopy"
                               form.txtVisitNumber.Text = "2"
                               form.btnOKTop.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
        ' The same form type saves a different description when it is opened as Exam.
        Assert.Equal("HRA Exam Form", run.Value("select descript from xdoc where doc_id=?", key))

        form = run.OpenDocument(key)
        AddIn.OnForm(form, Sub()
                               ' Reopened, the form still shows the exam label.
                               Assert.Equal("Patient ID:", form.Label5.Text)
                               Assert.Equal("anoscopy", form.txtansspec.Text)
                               Assert.Equal("2", form.txtVisitNumber.Text)
                               form.btnCancelTop.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
    End Sub

    <Fact>
    Public Sub RandomizationVisitIsSavedAndReopensWithItsValues()
        Dim form As frmASFORM1 = run.NewDocument("ASFORM1")
        Dim key As String = form.Key
        AddIn.OnForm(form, Sub()
                               form.txtstudyid.Text = "R-3"
                               form.txtVisitNumber.Text = "4"
                               form.rbrndasstr.Checked = True
                               form.rbosiyes.Checked = True
                               form.cbosigcfbl.Checked = True
                               form.rbosigcfbli.Checked = True
                               form.txtosigcfbl.Text = "minor"
                               form.rbtuai.Checked = True
                               form.mtxttuadte.Checked = True
                               form.mtxttuadte.Value = New Date(2023, 11, 20)
                               form.txtcomment.Text = "ablation planned"
                               form.btnOKTop.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
        Assert.Equal("HRA Randomization Visit", run.Value("select descript from xdoc where doc_id=? and doctype='ASFORM1'", key))
        ' The chosen radio button is stored as text in a column named like the checkbox beside it.
        Assert.Equal("Intra-anal", run.Value("select rbosigcfbl from ASFORM1 where doc_id=?", key))
        ' The randomization answer is stored as a boolean.
        Assert.True(CBool(run.Value("select rbrndasstr from ASFORM1 where doc_id=?", key)))

        form = run.OpenDocument(key)
        AddIn.OnForm(form, Sub()
                               Assert.Equal("R-3", form.txtstudyid.Text)
                               Assert.Equal("4", form.txtVisitNumber.Text)
                               Assert.True(form.rbrndasstr.Checked)
                               Assert.False(form.rbrndassam.Checked)
                               Assert.True(form.cbosigcfbl.Checked)
                               Assert.True(form.rbosigcfbli.Checked)
                               Assert.Equal("minor", form.txtosigcfbl.Text)
                               Assert.True(form.rbtuai.Checked)
                               Assert.Equal(New Date(2023, 11, 20), form.mtxttuadte.Value.Date)
                               ' mtxtfolup was never ticked, so it reopens unticked.
                               Assert.False(form.mtxtfolup.Checked)
                               Assert.Equal("ablation planned", form.txtcomment.Text)
                               form.btnCancelTop.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
    End Sub

    <Fact>
    Public Sub CancelSavesNothing()
        Dim screening As frmASFORM = run.NewDocument("ASFORM")
        AddIn.OnForm(screening, Sub()
                                    ' A field is changed before Cancel, so even an edited new
                                    ' document must save nothing.
                                    screening.rbaspno.Checked = True
                                    screening.btnCancelTop.PerformClick()
                                End Sub)
        AddIn.WaitClosed(screening)
        Dim randomization As frmASFORM1 = run.NewDocument("ASFORM1")
        AddIn.OnForm(randomization, Sub()
                                        randomization.rbrndassam.Checked = True
                                        randomization.btnCancelTop.PerformClick()
                                    End Sub)
        AddIn.WaitClosed(randomization)
        Assert.Equal(0L, run.Value("select count(*) from ASFORM"))
        Assert.Equal(0L, run.Value("select count(*) from ASFORM1"))
        ' xdoc stays empty for both cancelled documents.
        Assert.Equal(0L, run.Value("select count(*) from xdoc"))
    End Sub

    <Fact>
    Public Sub VisitNumberCheckRejectsANonNumber()
        ' Each start is a Func, so each form is created inside the loop: the exam form through
        ' AddDocument, the randomization visit through NewDocument.
        For Each start As Func(Of Form) In {Function() run.Open(Sub() mdlMain.AddDocument("ASFORM", "Exam", run.Folder)), Function() run.NewDocument("ASFORM1")}
            Dim form As Form = start()
            Dim box As TextBox = form.Controls.Find("txtVisitNumber", True).Single()
            AddIn.OnForm(form, Sub()
                                   box.Text = "12"
                                   ' The same Keys.X is sent both times, so the check reads the
                                   ' box's text, not the key pressed: "12" stays and "1a" is
                                   ' cleared.
                                   AddIn.KeyUp(box, Keys.X)
                                   Assert.Equal("12", box.Text)
                                   box.Text = "1a"
                                   AddIn.KeyUp(box, Keys.X)
                                   Assert.Equal("", box.Text)
                               End Sub)
            AddIn.Press(form, "btnCancelTop")
            AddIn.WaitClosed(form)
        Next
    End Sub

    <Fact>
    Public Sub RandomizationLesionsOpensTheLesionEditor()
        Dim form As frmASFORM1 = run.NewDocument("ASFORM1")
        ' OpenDialog presses Button1 and returns the lesion editor that opens.
        Dim editor As frmLesionInput = AddIn.OpenDialog(Of frmLesionInput)(form, "Button1")
        ' The editor records the key of the visit that launched it.
        Assert.Equal(form.Key, editor.LaunchingDocID)
        ' Answer presses the editor's Cancel, and then the visit is cancelled too.
        AddIn.Answer(editor, "btnCancelTop")
        AddIn.OnForm(form, Sub() form.btnCancelTop.PerformClick())
        AddIn.WaitClosed(form)
    End Sub
End Class
