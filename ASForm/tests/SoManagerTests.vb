' SoManager's jobs as the host calls them, and the CHRR/CHSE forms as AddDocument/OpenDocument open
' them (behind the licence check, which the host stand-in always refuses).
Public Class SoManagerTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own AddIn, disposed after the test.
    ''' </summary>
    ReadOnly run As New AddIn()

    Public Sub Dispose() Implements IDisposable.Dispose
        run.Dispose()
    End Sub

    <Fact>
    Public Sub SetCallbackReadsTheHostsAdminRight()
        Assert.True(run.Manager.Admin)
        run.Host.SecurityManager.Rights.Clear()
        ' Admin is read from the host's rights when SetCallback runs, so clearing the rights
        ' changes Admin only after SetCallback is called again.
        run.Manager.SetCallback(run.Events, run.Host)
        Assert.False(run.Manager.Admin)
    End Sub

    <Fact>
    Public Sub NewDocAndOpenAreRefusedWithoutALicence()
        ' WithMessageBox fills title by reference, and the asserts expect it to hold the refused
        ' doctype.
        Dim title As String = Nothing
        Assert.False(WithMessageBox(Function() run.Manager.NewDoc("ASFORMCHRR", run.Folder, ""), title))
        Assert.Equal("ASFORMCHRR", title)
        ' A document record of type ASFORMCHSE is added to the folder directly, so that Open has a
        ' document to act on.
        Dim doc = run.Folder.documents.Add("", "ASFORMCHSE", "", "Cytology and Histology Screening Eligibility")
        Assert.False(WithMessageBox(Function() run.Manager.DoAction(doc, "Open", ""), title))
        Assert.Equal("ASFORMCHSE", title)
        ' The pause gives any form that might still open time to appear before the test checks
        ' that mdlMain.Forms is empty.
        Threading.Thread.Sleep(500)
        Assert.Empty(mdlMain.Forms)
    End Sub

    <Fact>
    Public Sub RefusedNewDocFlagsTheOpenFormsToQuit()
        Dim form As frmASFORMCHRR = run.NewDocument("ASFORMCHRR")
        Dim title As String = Nothing
        Assert.False(WithMessageBox(Function() run.Manager.NewDoc("ASFORMCHSE", run.Folder, ""), title))
        Assert.Equal("ASFORMCHSE", title)
        ' Only the flag is read here; the test does not wait for the open CHRR form to close.
        Assert.True(form.Quit)
    End Sub

    ''' <summary>
    ''' Saves a new CHRR document through its OK button, with one checkbox set and a comment
    ''' containing brackets, waits for the form to close and returns its key.
    ''' </summary>
    Private Function SaveNewChrr() As String
        Dim form As frmASFORMCHRR = run.NewDocument("ASFORMCHRR")
        Dim key As String = form.Key
        AddIn.OnForm(form, Sub()
                               form.cbcrlsil.Checked = True
                               form.txtcrcom.Text = "LSIL on cytology, [repeat] in 6 months"
                               form.btnOK.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
        Return key
    End Function

    <Fact>
    Public Sub ChrrDocumentIsSavedAndReopensWithItsValues()
        Dim key As String = SaveNewChrr()
        Assert.Equal("ASFORMCHRR", run.Value("select doctype from xdoc where doc_id=?", key))
        Assert.True(CBool(run.Value("select cbcrlsil from ASFORMCHRR where doc_id=?", key)))
        Assert.Equal(Date.Today, CDate(run.Value("select createdttm from ASFORMCHRR where doc_id=?", key)).Date)
        ' The creation time is overwritten with a fixed value, so the check after the edit can
        ' tell whether saving again rewrote it.
        run.Value("update ASFORMCHRR set createdttm='2024-01-10 09:00:00' where doc_id=?", key)

        Dim form As frmASFORMCHRR = run.OpenDocument(key)
        AddIn.OnForm(form, Sub()
                               Assert.True(form.cbcrlsil.Checked)
                               Assert.False(form.cbcrneg.Checked)
                               Assert.Equal("LSIL on cytology, [repeat] in 6 months", form.txtcrcom.Text)
                               form.btnOK.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
        ' An edit keeps the time the document was created.
        Assert.Equal(New Date(2024, 1, 10, 9, 0, 0), CDate(run.Value("select createdttm from ASFORMCHRR where doc_id=?", key)))
    End Sub

    <Fact>
    Public Sub ChseDocumentIsSavedWithItsChangeDateAndReopensWithAnAnswerForEachQuestion()
        Dim form As frmASFORMCHSE = run.NewDocument("ASFORMCHSE")
        Dim key As String = form.Key
        AddIn.OnForm(form, Sub()
                               form.rbcshsily.Checked = True
                               form.rbcssfn.Checked = True
                               form.rbcstg50.Checked = True
                               form.txtmpcom.Text = "refer for ablation"
                               form.btnOK.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
        ' The stored changedate must equal Date.Today exactly, so it carries no time of day.
        Assert.Equal(Date.Today, CDate(run.Value("select changedate from ASFORMCHSE where doc_id=?", key)))

        form = run.OpenDocument(key)
        AddIn.OnForm(form, Sub()
                               ' Each radio button answers a different question, and reopening
                               ' must restore the answer to each of them.
                               Assert.True(form.rbcshsily.Checked AndAlso form.rbcssfn.Checked AndAlso form.rbcstg50.Checked)
                               Assert.Equal("refer for ablation", form.txtmpcom.Text)
                               form.btnCancel.PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
    End Sub

    <Fact>
    Public Sub CancelSavesNothing()
        Dim form As frmASFORMCHRR = run.NewDocument("ASFORMCHRR")
        AddIn.OnForm(form, Sub() form.btnCancel.PerformClick())
        AddIn.WaitClosed(form)
        Assert.Equal(0L, run.Value("select count(*) from ASFORMCHRR"))
    End Sub

    <Fact>
    Public Sub DeleteDocRemovesTheAnnotationFileAndTheRows()
        Dim key As String = SaveNewChrr()
        Dim doc = run.Folder.documents.Locate(key, 0)
        ' The file is named as the form names its annotation files, and its name is stored in the
        ' annotation column.
        Dim file As String = Path.Combine(doc.AbsLocation, "ASFORMCHRR_" & key & ".soa2")
        IO.File.WriteAllText(file, "{}")
        run.Value("update ASFORMCHRR set annotation=? where doc_id=?", Path.GetFileName(file), key)
        ' An AllAnnotations row is added for the same document, so DeleteDoc has a file and rows
        ' in two tables to remove.
        run.Value("insert into AllAnnotations (fld_id, doc_id, doctype) values (?, ?, 'ASFORMCHRR')", "F1", key)

        Assert.True(run.Manager.DeleteDoc(doc))

        Assert.False(IO.File.Exists(file))
        Assert.Equal(0L, run.Value("select count(*) from ASFORMCHRR where doc_id=?", key))
        Assert.Equal(0L, run.Value("select count(*) from AllAnnotations where doc_id=?", key))
    End Sub

    <Fact>
    Public Sub DeleteDocKeepsFilesForInlineAnnotations()
        Dim key As String = SaveNewChrr()
        Dim doc = run.Folder.documents.Locate(key, 0)
        Dim other As String = Path.Combine(doc.AbsLocation, "{}")
        IO.File.WriteAllText(other, "")
        ' The annotation column holds the text {} instead of a .soa2 file name. A file named
        ' exactly {} exists in the folder, and DeleteDoc must delete the row but leave that file.
        run.Value("update ASFORMCHRR set annotation='{}' where doc_id=?", key)

        Assert.True(run.Manager.DeleteDoc(doc))

        Assert.True(IO.File.Exists(other))
        Assert.Equal(0L, run.Value("select count(*) from ASFORMCHRR where doc_id=?", key))
    End Sub

    <Fact>
    Public Sub HostEventsCloseTheOpenFormsButTheDocumentListChange()
        Dim form As Form = run.NewDocument("ASFORMCHRR")
        ' Event code &H7 returns 0 and leaves the open form in mdlMain.Forms.
        Assert.Equal(0, run.Manager.HandleEvent(&H7, 0))
        Assert.Contains(form, mdlMain.Forms.Values)

        ' Event code &H5 closes the open form. Calling it again with no form open still returns 0.
        run.Manager.HandleEvent(&H5, 0)
        AddIn.WaitClosed(form)
        Assert.Equal(0, run.Manager.HandleEvent(&H5, 0))
    End Sub

    <Fact>
    Public Sub QuitTellsTheHost()
        run.Manager.Quit()
        ' Quit both reports to the host's events object and clears mdlMain.g_ManagerApplication.
        Assert.True(run.Events.HasQuit)
        Assert.Null(mdlMain.g_ManagerApplication)
    End Sub
End Class
