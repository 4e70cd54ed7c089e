' The 6 month visits (monitoring, treatment) and the interim monitoring visit as AddDocument and
' OpenDocument open them: their fields saved and loaded, Cancel, a radio-button link, and a lesion
' drawn through Lesions saved with its file, summary, rows and Summary Image (a JPEG named by date).
Public Class SixMonthVisitTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so each test gets its
    ''' own AddIn. CancelSavesNothing counts whole tables, so its zero counts rely on no other
    ''' test's rows being visible.
    ''' </summary>
    ReadOnly run As New AddIn()

    Public Sub Dispose() Implements IDisposable.Dispose
        run.Dispose()
    End Sub

    ''' <summary>The form's control of that name (the column it is saved in has the same name).</summary>
    Private Shared Function Ctl(ByVal form As Form, ByVal name As String) As Object
        ' Passing True to Find also searches nested containers. Single throws if the name is
        ' missing or found twice, so a renamed or duplicated control fails the test here. The
        ' result is Object, so callers use late-bound .Text, .Checked and .Value on any form type
        ' without casting.
        Return form.Controls.Find(name, True).Single()
    End Function

    ''' <summary>
    ''' The three doctypes share most control names. Only the examiner control and one form-specific
    ''' radio button differ, and those come in as examiner and ownRadio.
    ''' </summary>
    <Theory>
    <InlineData("ASFORM6MMA", "ddlExaminer1", "rbcsbpy")>
    <InlineData("ASFORM6MTA", "ddlExaminer1", "rbpaaby")>
    <InlineData("ASFORMFVMA", "exmnr1", "rbrvsc")>
    Public Sub ANewVisitIsSavedAndReopensWithItsValues(ByVal doctype As String, ByVal examiner As String, ByVal ownRadio As String)
        Dim form As Form = run.NewDocument(doctype)
        ' CObj makes Key a late-bound call, because Form itself has no Key member; the concrete
        ' form classes do.
        Dim key As String = CObj(form).Key
        AddIn.OnForm(form, Sub()
                               Ctl(form, "txtstudyid").Text = "S-017"
                               Ctl(form, "txtVisitNumber").Text = "3"
                               Ctl(form, "mtxtdate").Value = New Date(2024, 3, 14)
                               Ctl(form, "rbaspy").Checked = True
                               Ctl(form, "chaspitch").Checked = True
                               Ctl(form, "chaspother").Checked = True
                               ' The square brackets must survive the save and load unchanged.
                               Ctl(form, "txtaspoth").Text = "burning [after] meals"
                               Ctl(form, ownRadio).Checked = True
                               Ctl(form, examiner).Text = "Dr. Lee"
                               ' OK saves and closes the form. WaitClosed holds the test until the
                               ' form is gone, so the queries below see the stored row.
                               Ctl(form, "btnOKTop").PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
        Assert.Equal(doctype, run.Value("select doctype from xdoc where doc_id=?", key))
        ' The row lands in the table named after the doctype, under fld_id F1.
        Assert.Equal("F1", run.Value("select fld_id from " & doctype & " where doc_id=?", key))

        form = run.OpenDocument(key)
        AddIn.OnForm(form, Sub()
                               Assert.Equal("S-017", Ctl(form, "txtstudyid").Text)
                               Assert.Equal("3", Ctl(form, "txtVisitNumber").Text)
                               ' .Date drops any time part the picker carries, so only the day is
                               ' compared.
                               Assert.Equal(New Date(2024, 3, 14), CDate(Ctl(form, "mtxtdate").Value).Date)
                               Assert.True(Ctl(form, "rbaspy").Checked)
                               ' Controls left unset are asserted false, so loading must not
                               ' switch on the other choices of the same questions.
                               Assert.False(Ctl(form, "rbaspn").Checked)
                               Assert.True(Ctl(form, "chaspitch").Checked)
                               Assert.False(Ctl(form, "chasplure").Checked)
                               Assert.Equal("burning [after] meals", Ctl(form, "txtaspoth").Text)
                               Assert.True(Ctl(form, ownRadio).Checked)
                               Assert.Equal("Dr. Lee", Ctl(form, examiner).Text)
                               Ctl(form, "btnCancelTop").PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
    End Sub

    <Theory>
    <InlineData("ASFORM6MMA")>
    <InlineData("ASFORM6MTA")>
    <InlineData("ASFORMFVMA")>
    Public Sub CancelSavesNothing(ByVal doctype As String)
        Dim form As Form = run.NewDocument(doctype)
        AddIn.OnForm(form, Sub()
                               Ctl(form, "txtstudyid").Text = "S-018"
                               Ctl(form, "btnCancelTop").PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
        ' Counting whole tables rather than by key proves that Cancel left no row at all, in the
        ' form's table or in xdoc.
        Assert.Equal(0L, run.Value("select count(*) from " & doctype))
        Assert.Equal(0L, run.Value("select count(*) from xdoc"))
    End Sub

    <Fact>
    Public Sub AClearedDateIsSavedAsNoDate()
        ' Typing the variable as the concrete form lets the test reach Key, btnOKTop and mtxtdate
        ' directly instead of through Ctl.
        Dim form As frmASFORMFVMA = run.NewDocument("ASFORMFVMA")
        Dim key As String = form.Key
        AddIn.OnForm(form, Sub()
                               ' The Clear Date button is found by its caption among all
                               ' descendants.
                               AddIn.Descendants(form).OfType(Of Button)().First(Function(b) b.Text = "Clear Date").PerformClick()
                               form.btnOKTop.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
        ' The query returns the comparison mdate = '' itself, which is 1 when the stored date is
        ' an empty string.
        Assert.Equal(1L, run.Value("select mdate = '' from ASFORMFVMA where doc_id=?", key))

        form = run.OpenDocument(key)
        AddIn.OnForm(form, Sub()
                               ' When the stored date is empty, reopening leaves the date picker
                               ' unchecked.
                               Assert.False(form.mtxtdate.Checked)
                               form.btnCancelTop.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
    End Sub

    <Fact>
    Public Sub ARadioButtonLinkDisablesItsControlsAndTheSaveClearsThem()
        Dim form As frmASFORM6MTA = run.NewDocument("ASFORM6MTA")
        Dim key As String = form.Key
        AddIn.OnForm(form, Sub()
                               ' On a new form txtpaac starts disabled. The No answer enables it,
                               ' and the Yes answer disables it again while the typed text is
                               ' still in the box.
                               Assert.False(form.txtpaac.Enabled)
                               form.rbpaacn.Checked = True
                               Assert.True(form.txtpaac.Enabled)
                               form.txtpaac.Text = "not yet healed"
                               form.rbpaacy.Checked = True
                               Assert.False(form.txtpaac.Enabled)
                               form.btnOKTop.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
        Assert.True(CBool(run.Value("select rbpaacy from ASFORM6MTA where doc_id=?", key)))
        ' The text typed while the box was enabled is saved as an empty string, because the box
        ' was disabled at save time.
        Assert.Equal("", run.Value("select txtpaac from ASFORM6MTA where doc_id=?", key))

        ' The non-HSIL treatment text follows its own answer only, not the anal symptoms' N/A.
        For Each doctype In {"ASFORM6MMA", "ASFORM6MTA"}
            Dim visit As Form = run.NewDocument(doctype)
            key = CObj(visit).Key
            AddIn.OnForm(visit, Sub()
                                    ' The Yes answer enables txtrtnhsil. Choosing rbaspna
                                    ' afterwards must leave that text in place, as the saved value
                                    ' below shows.
                                    Ctl(visit, "rbrtnhsily").Checked = True
                                    Ctl(visit, "txtrtnhsil").Text = "imiquimod"
                                    Ctl(visit, "rbaspna").Checked = True
                                    Ctl(visit, "btnOKTop").PerformClick()
                                End Sub)
            AddIn.WaitClosed(visit)
            Assert.Equal("imiquimod", run.Value("select txtrtnhsil from " & doctype & " where doc_id=?", key))
        Next
    End Sub

    ''' <summary>Clicks Lesions, draws a lesion (Left Posterior) in the lesion editor and keeps it with OK.</summary>
    Private Shared Sub DrawLesion(ByVal form As Form)
        ' Clicking btnLesions opens the lesion editor as a dialog, which is returned here.
        Dim editor As frmLesionInput = AddIn.OpenDialog(Of frmLesionInput)(form, "btnLesions")
        Dim chart As SOAnnotationChart = editor.SoAnnotationChartControl1.getSOAnnotationChartInstance()
        ' The popup appears in answer to the action passed here, so that action must run while the
        ' editor is open.
        Dim popup As Form = AddIn.OpenDialog(Of SOAnnotationChartForm.frmLesionPopup)(editor,
            Sub()
                ' The chart is switched to lesion annotations, and a left-button release is
                ' delivered by calling Control's protected OnMouseUp through reflection. The point
                ' is one third of the width and half the height, so a 600×400 chart gets (200,
                ' 200).
                chart.setCurrentAnnotationType(Nothing, SOAnnotationChart.AnnotationType.Lesion)
                Dim mouse As New MouseEventArgs(MouseButtons.Left, 1, chart.Width \ 3, chart.Height \ 2, 0)
                GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(chart, {mouse})
            End Sub)
        ' The Left Posterior location is ticked by finding its checkbox by caption.
        AddIn.OnForm(popup, Sub() CType(AddIn.Descendants(popup).First(Function(c) c.Text = "Left Posterior"), CheckBox).Checked = True)
        ' The popup is answered first and then the editor, since the popup is shown over the
        ' editor.
        AddIn.Answer(popup, "OK")
        AddIn.Answer(editor, "OK")
    End Sub

    <Theory>
    <InlineData("ASFORM6MMA")>
    <InlineData("ASFORM6MTA")>
    <InlineData("ASFORMFVMA")>
    Public Sub ALesionDrawnThroughLesionsIsSavedAndReopens(ByVal doctype As String)
        Dim form As Form = run.NewDocument(doctype)
        Dim key As String = CObj(form).Key
        DrawLesion(form)
        ' OK on the visit brings up a dialog titled Summary Image. Answering Yes makes the save
        ' also produce the IMAGE document checked below.
        AddIn.Answer(AddIn.OpenDialog(Of Form)(form, "btnOKTop", "Summary Image"), "Yes")
        AddIn.WaitClosed(form)

        Dim file As String = run.Value("select annotation from " & doctype & " where doc_id=?", key)
        ' The annotation file name is the doctype, an underscore, the key and .soa2.
        Assert.Equal(doctype & "_" & key & ".soa2", file)
        Assert.Contains("Lesion", IO.File.ReadAllText(Path.Combine(run.Folder.documents.Locate(key, 0).AbsLocation, file)))
        ' The summary numbers each lesion with its location, so the one lesion drawn reads Lesion
        ' 1: Left Posterior.
        Assert.Contains("Lesion 1: Left Posterior", CStr(run.Value("select annsummary from " & doctype & " where doc_id=?", key)))
        Assert.Equal(1L, run.Value("select count(*) from Lesionannotations where doc_id=?", key))
        ' The IMAGE document's source names the visit's doctype and key.
        Assert.Equal(doctype & " Doc ID: " & key, run.Value("select source from xdoc where doctype='IMAGE'"))
        ' The Summary Image: named from the hex of today's yyMMdd and saved as a JPEG (FF D8).
        Dim image As String = run.Value("select location from xdoc where doctype='IMAGE'")
        ' For 14 March 2024, yyMMdd gives 240314, and Hex(240314) is 3AABA, so the image's
        ' location must start with 3AABA.
        Assert.StartsWith(Hex(CLng(Format(Date.Today, "yyMMdd"))), image)
        Assert.Equal(New Byte() {&HFF, &HD8}, IO.File.ReadAllBytes(Path.Combine(run.Folder.documents.Locate(key, 0).AbsLocation, image)).Take(2).ToArray())

        form = run.OpenDocument(key)
        ' After reopening, the Lesions editor holds exactly one marker annotation loaded from the
        ' saved file. Cancel leaves it unchanged.
        AddIn.InDialog(Of frmLesionInput)(form, "btnLesions", Sub(editor) Assert.Single(editor.SoAnnotationChartControl1.getAnnotationList().MarkerAnnotations), "Cancel")
        AddIn.OnForm(form, Sub() Ctl(form, "btnCancelTop").PerformClick())
        AddIn.WaitClosed(form)
    End Sub
End Class
