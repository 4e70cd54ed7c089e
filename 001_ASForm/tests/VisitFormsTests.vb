Imports System.Reflection

' The visit forms of the interim ablation visit (IVATA), the interim topical follow-up (IVTFTA) and the
' physical exam (PE), as AddDocument/OpenDocument open them: saved, reopened, cancelled, their F2 lookups
' and the visit number check.
Public Class VisitFormsTests
    Implements IDisposable

    ReadOnly run As New AddIn()

    Public Sub Dispose() Implements IDisposable.Dispose
        run.Dispose()
    End Sub

    ''' <summary>Opens a new document of the type, runs fill on its thread, presses OK and returns its key.</summary>
    Private Function SaveNew(Of T As Form)(ByVal doctype As String, ByVal fill As Action(Of T)) As String
        Dim form As T = run.NewDocument(doctype)
        Dim key As String = CObj(form).Key
        AddIn.OnForm(form, Sub()
                               fill(form)
                               CType(form.Controls.Find("btnOKTop", False)(0), Button).PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
        Return key
    End Function

    ''' <summary>Reopens the document, runs check on its thread, then presses OK (or Cancel) there.</summary>
    Private Sub Reopen(Of T As Form)(ByVal key As String, ByVal check As Action(Of T), Optional ByVal ok As Boolean = False)
        Dim form As T = run.OpenDocument(key)
        AddIn.OnForm(form, Sub()
                               check(form)
                               CType(form.Controls.Find(If(ok, "btnOKTop", "btnCancelTop"), False)(0), Button).PerformClick()
                           End Sub)
        AddIn.WaitClosed(form)
    End Sub

    ''' <summary>A key released on the control, as the keyboard raises it.</summary>
    Private Shared Sub KeyUp(ByVal control As Control, ByVal key As Keys)
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>Runs work on the form's thread while answering the host's pick-list dialog with entry.</summary>
    Private Shared Sub PickInDialog(ByVal form As Form, ByVal work As Action, ByVal entry As String)
        Dim done As Boolean = False
        Dim watcher As New Threading.Thread(
            Sub()
                While Not done
                    For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                        If f.Name = "UserSelect" AndAlso f.Visible Then
                            f.Invoke(Sub()
                                         f.Controls("Entry").Text = entry
                                         CType(f.Controls("OK"), Button).PerformClick()
                                     End Sub)
                        End If
                    Next
                    Threading.Thread.Sleep(50)
                End While
            End Sub)
        watcher.Start()
        Try
            AddIn.OnForm(form, work)
        Finally
            done = True
            watcher.Join()
        End Try
    End Sub

    <Fact>
    Public Sub IvataDocumentIsSavedAndReopensWithItsValues()
        Dim performed As New Date(2024, 3, 5, 14, 30, 0)
        Dim key As String = SaveNew(Of frmASFORMIVATA)("ASFORMIVATA",
            Sub(f)
                f.txtVisitNumber.Text = "4"
                f.rbVisitB.Checked = True
                f.rbaspy.Checked = True
                f.chaspother.Checked = True
                f.txtaspoth.Text = "burning [after] BM"
                f.rbosfy.Checked = True
                f.cbosffis.Checked = True
                f.rbosffisi.Checked = True
                f.rbpregy.Checked = True
                f.mtxtpregtmperf.Checked = True
                f.mtxtpregtmperf.Value = performed
                f.ddlPregTestType.Text = "Urine"
                f.rbpaacn.Checked = True
                f.txtpaac.Text = "stopped early"
                f.txtpasum.Text = "two lesions ablated"
            End Sub)
        Assert.Equal("ASFORMIVATA", run.Value("select doctype from xdoc where doc_id=?", key))
        Assert.Equal(4L, run.Value("select visitnum from ASFORMIVATA where doc_id=?", key))
        Assert.Equal(Date.Today, CDate(run.Value("select mdate from ASFORMIVATA where doc_id=?", key)))

        Reopen(Of frmASFORMIVATA)(key, Sub(f)
                        Assert.Equal("4", f.txtVisitNumber.Text)
                        Assert.True(f.rbVisitB.Checked)
                        Assert.True(f.rbaspy.Checked)
                        Assert.True(f.chaspother.Checked)
                        Assert.Equal("burning [after] BM", f.txtaspoth.Text)
                        Assert.True(f.txtaspoth.Enabled)
                        Assert.True(f.cbosffis.Checked)
                        Assert.True(f.rbosffisi.Checked)
                        Assert.False(f.rbosffisp.Checked)
                        Assert.Equal(performed, f.mtxtpregtmperf.Value)
                        Assert.Equal("Urine", f.ddlPregTestType.Text)
                        Assert.True(f.rbpaacn.Checked)
                        Assert.Equal("stopped early", f.txtpaac.Text)
                        Assert.Equal("two lesions ablated", f.txtpasum.Text)
                        f.rbaspn.Checked = True
                    End Sub, ok:=True)
        ' Saved again with No: the symptoms it closes are saved blank, the rest stays.
        Assert.False(CBool(run.Value("select chaspother from ASFORMIVATA where doc_id=?", key)))
        Assert.Equal("", run.Value("select txtaspoth from ASFORMIVATA where doc_id=?", key))
        Assert.Equal("stopped early", run.Value("select txtpaac from ASFORMIVATA where doc_id=?", key))
        Assert.Equal(1L, run.Value("select count(*) from ASFORMIVATA"))
    End Sub
End Class
