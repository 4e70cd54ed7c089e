Imports Newtonsoft.Json

' The HRA Exam Form (frmASGenHRA) as AddDocument/OpenDocument open it: its drop-downs from the
' host's lookups and CLOOKUP segments, its save and its load.
Public Class GenHRATests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each Fact, so each test gets its own run
    ''' folder, database and host folder, and Dispose closes whatever a failed test left open before
    ''' deleting them.
    ''' </summary>
    ReadOnly run As New AddIn()

    Public Sub Dispose() Implements IDisposable.Dispose
        run.Dispose()
    End Sub

    <Fact>
    Public Sub NewDocumentIsSavedWithItsFieldsASegmentAndALesionAndReopensWithThem()
        ' The rows are seeded before the form opens because it fills its drop-downs from them when
        ' it loads: ASCUS is then expected among ComboBox22's items, and this CLOOKUP row's
        ' extended text is expected in the saved sumclinimp.
        run.Value("insert into lookups (category, scope, value) values ('ASFORM.AbnorCyt', 'RR', 'ASCUS')")
        ' The doubled quote is SQL escaping, so the stored text has one apostrophe, as the later
        ' assertions expect; ORDER is quoted because it is an SQL keyword.
        run.Value("insert into CLOOKUP (unique_id, category, value, extended, ""ORDER"") values ('1', 'ASFORM.ClinImp', 'HSIL', 'High grade lesion at 3 o''clock.', 1)")
        ' One marker, serialized to JSON for the lesion editor's chart, so the save is expected to
        ' write one Lesionannotations row and the reopened editor to show this tag and these
        ' descriptors.
        Dim lesion As New SOAnnotationChart.AnnotationList
        lesion.MarkerAnnotations.Add(New SOAnnotationChart.AnnotationList.MarkerAnnotationData With {
            .X = 40, .Y = 40, .Text = "1", .Tag = "Lesion",
            .MarkerAnnotation = New SOAnnotationChart.MarkerAnnotation With {.Descriptors = New SOAnnotationChart.MarkerDescriptors With {.Descriptors = "Left Posterior, HSIL"}}})

        ' The key is read now because it is the doc_id the save writes to xdoc and ASGENHRA, and
        ' the id OpenDocument reopens later.
        Dim form As frmASGenHRA = run.NewDocument("ASGENHRA")
        Dim key As String = form.Key
        ' Every read and write of a control goes through OnForm, since the controls belong to the
        ' form's own STA thread.
        AddIn.OnForm(form, Sub()
                               Assert.Equal(Date.Today, form.mtxtdate.Value.Date)
                               form.txtstudyid.Text = "S-17"
                               form.RadioButton1.Checked = True
                               form.CheckBox1.Checked = True
                               Assert.Contains("ASCUS", form.ComboBox22.Items.Cast(Of Object).Select(Function(i) CStr(i)))
                               form.ComboBox22.Text = "ASCUS"
                               form.rbaspyes.Checked = True
                               form.cbaspitching.Checked = True
                               form.txtaspother.Text = "itch [at night]"
                               form.ComboBox2.Text = "2 ( 26% - 50% )"
                               form.rbosigcfyes.Checked = True
                               form.cbosigcfhem.Checked = True
                               form.rbosigcfhemp.Checked = True
                               form.ComboBox31.SelectedIndex = 1
                               ' Index 1 was set, yet 0 is expected: the test holds that the
                               ' form's handling of the change leaves the first item selected.
                               Assert.Equal(0, form.ComboBox31.SelectedIndex)
                           End Sub)
        ' Button1 opens the lesion editor as a modal dialog; the marker is loaded on the editor's
        ' thread, and btnOKTop accepts it back into the form.
        AddIn.InDialog(Of frmLesionInput)(form, "Button1", Sub(editor) editor.SoAnnotationChartControl1.setSerializedAnnotations(JsonConvert.SerializeObject(lesion), False, False), "btnOKTop")
        ' OK brings up a dialog titled Summary Image; answering No lets the save finish and the
        ' form close, and WaitClosed is awaited before the database is read.
        AddIn.Answer(AddIn.OpenDialog(Of Form)(form, "btnOKTop", "Summary Image"), "No")
        AddIn.WaitClosed(form)

        ' These reads go to SQLite directly, so they check what was stored, not what the form
        ' shows; the expected asp and osigcfhemq values are the texts of the chosen options.
        Assert.Equal("ASGENHRA", run.Value("select doctype from xdoc where doc_id=?", key))
        Assert.Equal("Yes   (If Yes, select symptoms below)", run.Value("select asp from ASGENHRA where doc_id=?", key))
        Assert.Equal("Perianal", run.Value("select osigcfhemq from ASGENHRA where doc_id=?", key))
        Assert.Equal("ASCUS", run.Value("select pirrabcyts from ASGENHRA where doc_id=?", key))
        Assert.Equal("High grade lesion at 3 o'clock." & Environment.NewLine, run.Value("select sumclinimp from ASGENHRA where doc_id=?", key))
        Assert.Equal(1L, run.Value("select count(*) from Lesionannotations where doc_id=?", key))

        ' Reopening by the same key loads the saved row into a new form on a thread of its own.
        form = run.OpenDocument(key)
        AddIn.OnForm(form, Sub()
                               Assert.Equal("S-17", form.txtstudyid.Text)
                               Assert.Equal(Date.Today, form.mtxtdate.Value.Date)
                               Assert.True(form.CheckBox1.Checked)
                               Assert.Equal("ASCUS", form.ComboBox22.Text)
                               Assert.True(form.rbaspyes.Checked)
                               Assert.False(form.rbaspno.Checked)
                               Assert.True(form.cbaspitching.Checked)
                               Assert.False(form.cbasppainord.Checked)
                               Assert.Equal("itch [at night]", form.txtaspother.Text)
                               Assert.Equal("2 ( 26% - 50% )", form.ComboBox2.Text)
                               Assert.True(form.rbosigcfhemp.Checked)
                               Assert.False(form.rbosigcfhemi.Checked)
                               Assert.Equal("High grade lesion at 3 o'clock." & Environment.NewLine, form.RichTextBox3.Text)
                           End Sub)
        AddIn.InDialog(Of frmLesionInput)(form, "Button1", Sub(editor)
                                                            Dim marker = editor.SoAnnotationChartControl1.getAnnotationList().MarkerAnnotations.Single()
                                                            Assert.Equal("Lesion", marker.Tag)
                                                            Assert.Equal("Left Posterior, HSIL", marker.MarkerAnnotation.Descriptors.Descriptors)
                                                        End Sub, "btnCancelTop")
        ' Both the editor and the form are cancelled, so the reopen changes nothing; OnForm would
        ' time out if a message box held the form.
        AddIn.OnForm(form, Sub() form.btnCancelTop.PerformClick())
        AddIn.WaitClosed(form)
    End Sub

    <Fact>
    Public Sub TheWheelOverAControlScrollsThePanel()
        Dim form As frmASGenHRA = run.NewDocument("ASGENHRA")
        AddIn.OnForm(form, Sub()
                               ' Delta -120 is one notch of the wheel turned toward the user, at
                               ' point 5,5 of the control.
                               Dim wheel As New HandledMouseEventArgs(MouseButtons.None, 0, 5, 5, -120)
                               ' OnMouseWheel is protected, so it is raised by reflection on
                               ' btnOKTop, a child control, and the form is expected to mark it
                               ' handled and scroll Panel1 down.
                               GetType(Control).GetMethod("OnMouseWheel", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form.btnOKTop, {wheel})
                               Assert.True(wheel.Handled)
                               Assert.True(form.Panel1.VerticalScroll.Value > 0)
                               form.btnCancelTop.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
    End Sub

    <Fact>
    Public Sub CancelSavesNothing()
        Dim form As frmASGenHRA = run.NewDocument("ASGENHRA")
        AddIn.OnForm(form, Sub()
                               form.rbaspno.Checked = True
                               form.btnCancelTop.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
        ' SQLite returns counts as Long, hence 0L; Cancel is expected to write neither the form's
        ' row nor its xdoc row.
        Assert.Equal(0L, run.Value("select count(*) from ASGENHRA"))
        Assert.Equal(0L, run.Value("select count(*) from xdoc where doctype='ASGENHRA'"))
    End Sub
End Class
