' The visit forms of the interim ablation visit (IVATA), the interim topical follow-up (IVTFTA) and the
' physical exam (PE), as AddDocument/OpenDocument open them: saved, reopened, cancelled, their F2 lookups
' and the visit number check.
Public Class InterimVisitAndExamTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so each test gets its own AddIn and
    ''' Dispose releases it when that test ends.
    ''' </summary>
    ReadOnly run As New AddIn()

    Public Sub Dispose() Implements IDisposable.Dispose
        run.Dispose()
    End Sub

    ''' <summary>Opens a new document of the type, runs fill on its thread, presses OK and returns its key.</summary>
    Private Function SaveNew(Of T As Form)(ByVal doctype As String, ByVal fill As Action(Of T)) As String
        ' The key is read right after the document is created, while the form is still open. The
        ' late-bound CObj(form).Key is needed because T is only known to be a Form, and Form has
        ' no Key member.
        Dim form As T = run.NewDocument(doctype)
        Dim key As String = CObj(form).Key
        AddIn.OnForm(form, Sub()
                               fill(form)
                               ' Find is called with searchAllChildren False, so btnOKTop must be
                               ' a direct child of the form. If it were not, the (0) index would
                               ' throw.
                               CType(form.Controls.Find("btnOKTop", False)(0), Button).PerformClick()
                           End Sub)
        ' The test waits for the form to close before it returns the key, so the save is over
        ' before callers query the tables.
        AddIn.WaitClosed(form)
        Return key
    End Function

    ''' <summary>Reopens the document, runs check on its thread, then presses OK (or Cancel) there.</summary>
    Private Sub Reopen(Of T As Form)(ByVal key As String, ByVal check As Action(Of T), Optional ByVal ok As Boolean = False)
        ' ok defaults to False, so a plain Reopen ends with Cancel. Whatever check changed is then
        ' expected to stay out of the stored row.
        Dim form As T = run.OpenDocument(key)
        AddIn.OnForm(form, Sub()
                               check(form)
                               CType(form.Controls.Find(If(ok, "btnOKTop", "btnCancelTop"), False)(0), Button).PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
    End Sub

    <Fact>
    Public Sub IvataDocumentIsSavedAndReopensWithItsValues()
        ' The value carries a time of day, so the exact equality on reopen checks that the time is
        ' kept, not only the date.
        Dim performed As New Date(2024, 3, 5, 14, 30, 0)
        Dim key As String = SaveNew(Of frmASFORMIVATA)("ASFORMIVATA",
            Sub(f)
                ' The visit number is typed as text but read back below as the integer 4L, so the
                ' save stores it as a number.
                f.txtVisitNumber.Text = "4"
                f.rbVisitB.Checked = True
                f.rbaspy.Checked = True
                f.chaspother.Checked = True
                ' The brackets check that such characters survive the save and the reopen
                ' unchanged.
                f.txtaspoth.Text = "burning [after] BM"
                f.rbosfy.Checked = True
                f.cbosffis.Checked = True
                f.rbosffisi.Checked = True
                f.rbpregy.Checked = True
                ' The picker is ticked before its value is set; an unticked picker is the blank
                ' case, as mtxtttsed8w shows in the IVTFTA test.
                f.mtxtpregtmperf.Checked = True
                f.mtxtpregtmperf.Value = performed
                f.ddlPregTestType.Text = "Urine"
                f.rbpaacn.Checked = True
                f.txtpaac.Text = "stopped early"
                f.txtpasum.Text = "two lesions ablated"
            End Sub)
        ' xdoc holds one row per document, keyed by doc_id, with its doctype. The form's own table
        ' holds the field values under the same doc_id.
        Assert.Equal("ASFORMIVATA", run.Value("select doctype from xdoc where doc_id=?", key))
        Assert.Equal(4L, run.Value("select visitnum from ASFORMIVATA where doc_id=?", key))
        ' fill never sets mdate, so the save stamps it with today's date.
        Assert.Equal(Date.Today, CDate(run.Value("select mdate from ASFORMIVATA where doc_id=?", key)))

        Reopen(Of frmASFORMIVATA)(key, Sub(f)
                        Assert.Equal("4", f.txtVisitNumber.Text)
                        Assert.True(f.rbVisitB.Checked)
                        Assert.True(f.rbaspy.Checked)
                        Assert.True(f.chaspother.Checked)
                        Assert.Equal("burning [after] BM", f.txtaspoth.Text)
                        ' The free-text box reopens enabled while the symptom answer is Yes; after
                        ' No it is saved blank, as the checks below show.
                        Assert.True(f.txtaspoth.Enabled)
                        Assert.True(f.cbosffis.Checked)
                        Assert.True(f.rbosffisi.Checked)
                        Assert.False(f.rbosffisp.Checked)
                        Assert.Equal(performed, f.mtxtpregtmperf.Value)
                        Assert.Equal("Urine", f.ddlPregTestType.Text)
                        Assert.True(f.rbpaacn.Checked)
                        Assert.Equal("stopped early", f.txtpaac.Text)
                        Assert.Equal("two lesions ablated", f.txtpasum.Text)
                        ' This change is made inside check, so the OK that Reopen presses
                        ' (ok:=True) saves it.
                        f.rbaspn.Checked = True
                    End Sub, ok:=True)
        ' Saved again with No: the symptoms it closes are saved blank, the rest stays.
        Assert.False(CBool(run.Value("select chaspother from ASFORMIVATA where doc_id=?", key)))
        ' The cleared text reads back as an empty string, not as DBNull.
        Assert.Equal("", run.Value("select txtaspoth from ASFORMIVATA where doc_id=?", key))
        Assert.Equal("stopped early", run.Value("select txtpaac from ASFORMIVATA where doc_id=?", key))
        ' There is still one row, so the second save updated the document's row instead of adding
        ' a new one.
        Assert.Equal(1L, run.Value("select count(*) from ASFORMIVATA"))
    End Sub

    <Fact>
    Public Sub IvtftaDocumentIsSavedAndReopensWithItsValues()
        Dim started As New Date(2024, 2, 1)
        Dim key As String = SaveNew(Of frmASFORMIVTFTA)("ASFORMIVTFTA",
            Sub(f)
                f.rbwttc16.Checked = True
                f.exmnr1.Text = "Dr Brown"
                f.rbosfy.Checked = True
                f.cbosfer.Checked = True
                f.cbosferp.Checked = True
                f.cbosfery.Checked = True
                f.txtosfer.Text = "mild"
                f.rbttsdmoy.Checked = True
                f.txtttsdmoy.Text = "3 doses missed"
                ' Only the start picker is ticked and given a date. mtxtttsed8w is left unticked
                ' and reopens unticked, which is the blank case.
                f.mtxtttsasd.Checked = True
                f.mtxtttsasd.Value = started
                f.rbttsad5fu.Checked = True
                f.rbcssty.Checked = True
            End Sub)
        ' The test never fills descript, so its value comes from the form's own save for this
        ' doctype.
        Assert.Equal("Interim Visit Topical Follow-Up - Treatment Arm", run.Value("select descript from xdoc where doc_id=?", key))
        ' started has no time part, so CDate of the stored value has to equal it exactly.
        Assert.Equal(started, CDate(run.Value("select mtxtttsasd from ASFORMIVTFTA where doc_id=?", key)))

        ' Reopen ends with Cancel here, so nothing is checked in the database afterwards.
        Reopen(Of frmASFORMIVTFTA)(key, Sub(f)
                                           Assert.True(f.rbwttc16.Checked)
                                           Assert.Equal("Dr Brown", f.exmnr1.Text)
                                           Assert.True(f.cbosfer.Checked)
                                           Assert.True(f.cbosferp.Checked)
                                           Assert.True(f.cbosfery.Checked)
                                           Assert.Equal("mild", f.txtosfer.Text)
                                           Assert.True(f.rbttsdmoy.Checked)
                                           Assert.Equal("3 doses missed", f.txtttsdmoy.Text)
                                           Assert.Equal(started, f.mtxtttsasd.Value)
                                           Assert.False(f.mtxtttsed8w.Checked)
                                           Assert.True(f.rbttsad5fu.Checked)
                                           Assert.True(f.rbcssty.Checked)
                                           ' mtxtdate was never set, so it reopens with today's
                                           ' date. Only the date part is compared because the
                                           ' picker's value also holds a time.
                                           Assert.Equal(Date.Today, f.mtxtdate.Value.Date)
                                       End Sub)
    End Sub

    <Fact>
    Public Sub PeDocumentReopensWithItsValuesAndKeepsThemWhenSavedAgain()
        Dim key As String = SaveNew(Of frmASFORMPE)("ASFORMPE",
            Sub(f)
                f.txtVisitNumber.Text = "2"
                f.ddlExaminer1.Text = "Dr Adams"
                f.rbpepcom.Checked = True
                f.rbsknor.Checked = True
                f.txtskcom.Text = "no rash"
                ' The temperature is compared as text on reopen, so it must come back exactly as
                ' typed.
                f.txtTemp.Text = "98.6"
                f.rbtempF.Checked = True
                f.rbpregy.Checked = True
                f.ddlPregPerfBy.Text = "RN"
            End Sub)

        ' check is shared by both reopens, so the same values must appear after the OK save and
        ' again after the Cancel.
        Dim check = Sub(f As frmASFORMPE)
                        Assert.Equal("2", f.txtVisitNumber.Text)
                        Assert.Equal("Dr Adams", f.ddlExaminer1.Text)
                        Assert.True(f.rbpepcom.Checked)
                        Assert.True(f.rbsknor.Checked)
                        Assert.Equal("no rash", f.txtskcom.Text)
                        Assert.Equal("98.6", f.txtTemp.Text)
                        Assert.True(f.rbtempF.Checked)
                        Assert.True(f.rbpregy.Checked)
                        Assert.Equal("RN", f.ddlPregPerfBy.Text)
                    End Sub
        ' OK saves the document a second time with the values it reopened with.
        Reopen(Of frmASFORMPE)(key, check, ok:=True)
        Reopen(Of frmASFORMPE)(key, check)
        ' The stored comment is still there after the resave and the cancel.
        Assert.Equal("no rash", run.Value("select txtskcom from ASFORMPE where doc_id=?", key))
    End Sub

    <Fact>
    Public Sub PeSavesNoPregnancyTestTimeOnceTheTestIsAnsweredNo()
        Dim key As String = SaveNew(Of frmASFORMPE)("ASFORMPE",
            Sub(f)
                f.rbpregy.Checked = True
                ' The time is entered while the answer is Yes, and only then is the answer
                ' switched to No. The save therefore has to drop a time that was already filled
                ' in.
                f.pregtmperf.Checked = True
                f.pregtmperf.Value = New Date(2024, 3, 5, 8, 45, 0)
                f.rbpregn.Checked = True
            End Sub)
        ' The comparison yields 1 only when pregtmperf holds an empty string. A NULL would compare
        ' as NULL, not 1.
        Assert.Equal(1L, run.Value("select pregtmperf = '' from ASFORMPE where doc_id=?", key))
    End Sub

    <Fact>
    Public Sub CancelSavesNothing()
        For Each doctype In {"ASFORMIVATA", "ASFORMIVTFTA", "ASFORMPE"}
            Dim form As Form = run.NewDocument(doctype)
            ' Cancel is pressed at once, without filling any field.
            AddIn.OnForm(form, Sub() CType(form.Controls.Find("btnCancelTop", False)(0), Button).PerformClick())
            AddIn.WaitClosed(form)
            Assert.Equal(0L, run.Value("select count(*) from " & doctype))
        Next
        ' xdoc is empty too, so cancelling a new document leaves no document entry as well as no
        ' form row.
        Assert.Equal(0L, run.Value("select count(*) from xdoc"))
    End Sub

    <Fact>
    Public Sub F2LookupsFillFromTheHostsPickListsAndThePickIsSaved()
        ' Each entry is category|value. Split gives the two strings for the two ? parameters in
        ' order, with scope left empty. The rows must exist before the forms are created, because
        ' the combos are checked right after creation.
        For Each entry In {"ASFORM.Examiner|Dr Adams", "ASFORM.PregPerfBy|RN", "ASFORM.PregTestType|Urine"}
            run.Value("insert into lookups (category, scope, value) values (?, '', ?)", entry.Split("|"c))
        Next
        ' Each tuple holds the doctype, the combo whose F2 is pressed, and the column the pick is
        ' expected in.
        Dim picks = {Tuple.Create("ASFORMIVATA", "ddlPregTestType", "pregtsttyp"),
                     Tuple.Create("ASFORMIVTFTA", "ddlPregPerfBy", "pregperfby"),
                     Tuple.Create("ASFORMPE", "ddlExaminer1", "exmnr1")}
        For Each pick In picks
            Dim form As Form = run.NewDocument(pick.Item1)
            Dim key As String = CObj(form).Key
            ' find searches the whole control tree (True), unlike the direct-child lookup in
            ' SaveNew. The (0) index throws if the name is absent.
            Dim find = Function(name As String) form.Controls.Find(name, True)(0)
            Dim combo As ComboBox = find(pick.Item2)
            AddIn.OnForm(form, Sub()
                                   ' The examiner combo is named exmnr1 on IVTFTA and ddlExaminer1
                                   ' on the other two forms. All three forms carry all three
                                   ' lists.
                                   Assert.Contains("Dr Adams", CType(find(If(pick.Item1 = "ASFORMIVTFTA", "exmnr1", "ddlExaminer1")), ComboBox).Items.Cast(Of String))
                                   Assert.Contains("RN", CType(find("ddlPregPerfBy"), ComboBox).Items.Cast(Of String))
                                   Assert.Contains("Urine", CType(find("ddlPregTestType"), ComboBox).Items.Cast(Of String))
                                   ' The pregnancy answer is Yes on every form, so the two
                                   ' pregnancy picks are saved under that answer.
                                   CType(find("rbpregy"), RadioButton).Checked = True
                               End Sub)
            ' OpenDialog sends the F2 key-up to the combo and returns the dialog identified as
            ' "UserSelect" that it opens.
            Dim picker As Form = AddIn.OpenDialog(Of Form)(form, Sub() AddIn.KeyUp(combo, Keys.F2), "UserSelect")
            ' The typed value is not among the lookups. The checks after OK show that a new value
            ' is both selected and added to the combo's items.
            AddIn.OnForm(picker, Sub() picker.Controls("Entry").Text = "new " & pick.Item1)
            AddIn.Answer(picker, "OK")
            AddIn.OnForm(form, Sub()
                                   Assert.Equal("new " & pick.Item1, combo.Text)
                                   Assert.Contains("new " & pick.Item1, combo.Items.Cast(Of String))
                               End Sub)
            AddIn.Press(form, "btnOKTop")
            AddIn.WaitClosed(form)
            ' The table and column names are joined into the SQL text from the tuple; only the key
            ' is passed as a parameter.
            Assert.Equal("new " & pick.Item1, run.Value("select " & pick.Item3 & " from " & pick.Item1 & " where doc_id=?", key))
        Next
    End Sub

    <Fact>
    Public Sub NonNumericVisitNumberIsRefused()
        For Each doctype In {"ASFORMIVATA", "ASFORMIVTFTA", "ASFORMPE"}
            Dim form As Form = run.NewDocument(doctype)
            Dim visit As TextBox = form.Controls.Find("txtVisitNumber", True)(0)
            AddIn.OnForm(form, Sub()
                                   ' Digits alone survive the key-up check.
                                   visit.Text = "12"
                                   AddIn.KeyUp(visit, Keys.D2)
                                   Assert.Equal("12", visit.Text)
                                   ' A letter anywhere in the text makes the key-up check clear
                                   ' the whole box, not just the letter.
                                   visit.Text = "12a"
                                   AddIn.KeyUp(visit, Keys.A)
                                   Assert.Equal("", visit.Text)
                                   ' The form is closed directly, without pressing either button.
                                   form.Close()
                               End Sub)
            AddIn.WaitClosed(form)
        Next
    End Sub

    <Fact>
    Public Sub IvataKeepsTheCytologyOfItsManagementPlan()
        Dim form As Form = run.NewDocument("ASFORMIVATA")
        Dim key As String = CObj(form).Key
        ' InDialog opens frmLesionInput through the named button, runs the action on the editor,
        ' then presses the named button in the editor.
        AddIn.InDialog(Of frmLesionInput)(form, "btnManagementPlan", Sub(editor) CType(editor.Controls.Find("cbcrlsil", True)(0), CheckBox).Checked = True, "btnOKTop")
        AddIn.Press(form, "btnOKTop")
        AddIn.WaitClosed(form)
        ' The cytology tick lands on the AllAnnotations row for the visit's doc_id.
        Assert.True(CBool(run.Value("select cbcrlsil from AllAnnotations where doc_id=?", key)))

        form = run.OpenDocument(key)
        ' The editor is opened through Lesions this time, and it still shows the tick set through
        ' Management Plan.
        AddIn.InDialog(Of frmLesionInput)(form, "btnLesions", Sub(editor) Assert.True(CType(editor.Controls.Find("cbcrlsil", True)(0), CheckBox).Checked), "btnCancelTop")
        AddIn.OnForm(form, Sub() form.Close())
        AddIn.WaitClosed(form)
    End Sub

    <Fact>
    Public Sub IvtftaLesionsAreSavedBesideTheDocumentAndReopen()
        Dim form As Form = run.NewDocument("ASFORMIVTFTA")
        Dim key As String = CObj(form).Key
        ' One marker labelled "1" at (40, 40) with Tag Lesion and a single descriptor string,
        ' loaded without the two optional actions (both False).
        AddIn.InDialog(Of frmLesionInput)(form, "btnLesions", Sub(editor) editor.SoAnnotationChartControl1.setSerializedAnnotations("{""MarkerAnnotations"":[{""X"":40,""Y"":40,""Text"":""1"",""Tag"":""Lesion"",""MarkerAnnotation"":{""Descriptors"":{""Descriptors"":""Left Posterior, HSIL, Flat""}}}]}", False, False), "btnOKTop")
        ' OK opens a Summary Image dialog. Answering No lets the save go on and close the form.
        AddIn.Answer(AddIn.OpenDialog(Of Form)(form, "btnOKTop", "Summary Image"), "No")
        AddIn.WaitClosed(form)

        Dim file As String = CStr(run.Value("select annotation from ASFORMIVTFTA where doc_id=?", key))
        ' The annotation column stores only a file name, built as doctype, underscore, key and the
        ' .soa2 extension.
        Assert.Equal("ASFORMIVTFTA_" & key & ".soa2", file)
        ' The file lies in the folder that Locate gives for this document's key.
        Assert.True(IO.File.Exists(Path.Combine(run.Folder.documents.Locate(key, 0).AbsLocation, file)))
        ' annsummary carries the lesion's descriptor text.
        Assert.Contains("Left Posterior", CStr(run.Value("select annsummary from ASFORMIVTFTA where doc_id=?", key)))
        ' One Lesionannotations row is written for the one marker.
        Assert.Equal(1L, run.Value("select count(*) from Lesionannotations where doc_id=?", key))

        form = run.OpenDocument(key)
        ' On reopen, the marker's descriptor string comes back whole, commas included.
        AddIn.InDialog(Of frmLesionInput)(form, "btnLesions", Sub(editor) Assert.Equal("Left Posterior, HSIL, Flat", editor.SoAnnotationChartControl1.getAnnotationList().MarkerAnnotations.Single().MarkerAnnotation.Descriptors.Descriptors), "btnCancelTop")
        AddIn.OnForm(form, Sub() form.Close())
        AddIn.WaitClosed(form)
    End Sub
End Class
