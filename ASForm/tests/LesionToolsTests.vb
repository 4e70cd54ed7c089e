Imports Newtonsoft.Json

' The lesion tools as the visit forms use them: frmLesionInput opened by the 6 month monitoring
' visit's Lesions / Management Plan buttons, the annotation rows and Ann Manager document a saved visit
' writes, the folder's lesion sets (frmAnnManager, Show Previous Lesions), the lesion history review
' of the newest screening visit, frmTest.
Public Class LesionToolsTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new instance and so its own AddIn, released in Dispose.
    ''' </summary>
    ReadOnly run As New AddIn()

    Public Sub Dispose() Implements IDisposable.Dispose
        run.Dispose()
    End Sub

    ''' <summary>A lesion set as the chart keeps it: lesions {id, descriptors} and biopsies {id, lesion id, histology}.</summary>
    Private Shared Function LesionSet(ByVal lesions As String(,), ByVal biopsies As String(,)) As String
        ' The list is built by hand and serialized with Json.NET, giving the same kind of string
        ' that setSerializedAnnotations takes and the tests load into the chart.
        Dim list As New SOAnnotationChart.AnnotationList
        ' Row i of lesions is {id, descriptors}. Markers are spaced 20 apart: lesion 0 at X 30
        ' with its label at 35, lesion 1 at X 50 with its label at 55, all at Y 40.
        For i = 0 To lesions.GetLength(0) - 1
            Dim m As New SOAnnotationChart.MarkerAnnotation
            m.Descriptors.Descriptors = lesions(i, 1)
            ' Each marker carries an empty, hidden txtIndexLesionNumber pair.
            m.nvPairList.Add(New SOAnnotationChart.SummaryNameValuePair With {.controlName = "txtIndexLesionNumber", .value = "", .display = False})
            list.MarkerAnnotations.Add(New SOAnnotationChart.AnnotationList.MarkerAnnotationData With {
                .Text = lesions(i, 0), .Tag = "Lesion", .X = 30 + 20 * i, .Y = 40, .LabelX = 35 + 20 * i, .LabelY = 33, .MarkerAnnotation = m})
            list.countList.markerList.Add(lesions(i, 0))
        Next
        ' Row i of biopsies is {id, lesion id, histology}. Tag takes the lesion id, which ties the
        ' biopsy to its lesion.
        For i = 0 To biopsies.GetLength(0) - 1
            Dim b As New SOAnnotationChart.BiopsyAnnotation
            b.Descriptors.Descriptors = biopsies(i, 2)
            b.nvPairList.Add(New SOAnnotationChart.SummaryNameValuePair With {.controlName = "comboBox1", .value = "Pathology Lab"})
            ' The result date is written with shortDateFormat; the Biopsyannotations check reads
            ' it back stored as year-month-day.
            b.nvPairList.Add(New SOAnnotationChart.SummaryNameValuePair With {.controlName = "dateTimePicker1", .value = New Date(2024, 3, 15).ToString(shortDateFormat)})
            list.BiopsyAnnotations.Add(New SOAnnotationChart.AnnotationList.BiopsyAnnotationData With {
                .Text = biopsies(i, 0), .Tag = biopsies(i, 1), .X = 32, .Y = 50, .BiopsyAnnotation = b})
            ' biopsyList collects the lesion id of each biopsy, not the biopsy id.
            list.countList.biopsyList.Add(biopsies(i, 1))
        Next
        Return JsonConvert.SerializeObject(list)
    End Function

    ''' <summary>
    ''' An upper bound of -1 in the first dimension gives a 0-by-3 array. GetLength(0) is 0, so the
    ''' biopsy loop does not run.
    ''' </summary>
    Private Shared ReadOnly NoBiopsies As String(,) = New String(-1, 2) {}

    Private Shared Function Chart(ByVal editor As frmLesionInput) As SOAnnotationChartControl.SOAnnotationChartControl
        Return editor.SoAnnotationChartControl1
    End Function

    ''' <summary>
    ''' A new visit (6 month monitoring) whose lesion editor is given the annotations on the diagram
    ''' (Right Lateral unless said) and what more does; saved by OK, its Summary Image declined.
    ''' </summary>
    Private Function SaveVisit(ByVal annotations As String, Optional ByVal more As Action(Of frmLesionInput) = Nothing, Optional ByVal doctype As String = "ASFORM6MMA", Optional ByVal lesions As String = "btnLesions") As String
        Dim visit As Form = run.NewDocument(doctype)
        Dim key As String = CObj(visit).Key
        AddIn.InDialog(Of frmLesionInput)(visit, lesions, Sub(editor)
                                                              ' The chart holds exactly one ComboBox, and Single
                                                              ' throws otherwise. Index 2 is the diagram; the Ann
                                                              ' Manager test reads it back as getDiagramIndex 2.
                                                              AddIn.Descendants(Chart(editor)).OfType(Of ComboBox)().Single().SelectedIndex = 2
                                                              Chart(editor).setSerializedAnnotations(annotations, False, False)
                                                              ' more runs after the annotations are loaded, so it
                                                              ' can tick plan fields on top of them.
                                                              If more IsNot Nothing Then more(editor)
                                                          End Sub, "btnOKTop")
        ' Save presses the visit's OK and declines the Summary Image, then waits for the visit to
        ' close.
        Save(visit)
        Return key
    End Function

    ''' <summary>Presses the visit's OK, declines the Summary Image and waits until the visit is closed.</summary>
    Private Shared Sub Save(ByVal visit As Form)
        ' OpenDialog presses btnOKTop and returns the dialog titled Summary Image. Answering No
        ' declines the image.
        AddIn.Answer(AddIn.OpenDialog(Of Form)(visit, "btnOKTop", "Summary Image"), "No")
        AddIn.WaitClosed(visit)
    End Sub

    Private Shared Sub CloseVisit(ByVal visit As Form)
        AddIn.Press(visit, "btnCancelTop")
        AddIn.WaitClosed(visit)
    End Sub

    ''' <summary>Sets the date a lesion set was saved, written as AllAnnotationsDAL writes it.</summary>
    Private Shared Sub SetSaved(ByVal key As String, ByVal saved As Date)
        Dim rs As New ADODB.Recordset
        ' The row is opened with a keyset cursor and optimistic locking so that the field can be
        ' changed and written back with Update.
        rs.Open("select * from AllAnnotations where doc_id=[" & key & "]", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        ' CreateDt is text: the date in shortDateFormat, then a 24-hour time. The ordering tests
        ' set it this way to decide which set counts as newest, whatever order the visits were
        ' saved in.
        rs.Fields("CreateDt").Value = saved.ToString(shortDateFormat & " HH:mm:ss")
        rs.Update()
    End Sub

    Private Shared Function SelectedTab(ByVal editor As frmLesionInput) As Integer
        ' This is the first TabControl inside the chart. Lesions opens it on tab 0 and Management
        ' Plan on tab 1.
        Return Chart(editor).Controls.OfType(Of TabControl)().First().SelectedIndex
    End Function

    Private Shared Function Box(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        ' Single throws unless exactly one control under parent, at any depth, has the name.
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    <Fact>
    Public Sub LesionsOkHandsTheEditsBackAndCancelDiscardsThem()
        Dim visit As Form = run.NewDocument("ASFORM6MMA")
        Dim lesion As String = LesionSet({{"1", "Left Posterior, SCJ, HSIL"}}, NoBiopsies)
        ' The same edits are made by a cancelled editor and then by an accepted one, so only OK
        ' can explain what the third editor shows.
        Dim edit = Sub(editor As frmLesionInput)
                       Chart(editor).setSerializedAnnotations(lesion, False, False)
                       Box(Of CheckBox)(Chart(editor), "cbcrlsil").Checked = True
                   End Sub

        AddIn.InDialog(Of frmLesionInput)(visit, "btnLesions", Sub(editor)
                                                                   ' A new visit's editor opens on the first tab.
                                                                   Assert.Equal(0, SelectedTab(editor))
                                                                   edit(editor)
                                                               End Sub, "btnCancelTop")
        ' The next editor starts from what the visit holds: nothing after Cancel, the edits after OK.
        AddIn.InDialog(Of frmLesionInput)(visit, "btnLesions", Sub(editor)
                                                                   Assert.Equal("", Chart(editor).getSerializedAnnotations())
                                                                   Assert.False(Chart(editor).getCytologyFields().cbcrlsil)
                                                                   edit(editor)
                                                               End Sub, "btnOKTop")
        ' The third editor shows what the OK before it handed back, and it is cancelled again.
        AddIn.InDialog(Of frmLesionInput)(visit, "btnLesions", Sub(editor)
                                                                   Dim list = Chart(editor).getAnnotationList()
                                                                   Assert.Equal("1", list.MarkerAnnotations.Single().Text)
                                                                   Assert.Equal("Left Posterior, SCJ, HSIL", list.MarkerAnnotations.Single().MarkerAnnotation.Descriptors.Descriptors)
                                                                   Assert.True(Chart(editor).getCytologyFields().cbcrlsil)
                                                               End Sub, "btnCancelTop")
        CloseVisit(visit)
    End Sub

    <Fact>
    Public Sub ManagementPlanOpensTheEditorOnTheCytologyTab()
        Dim visit As Form = run.NewDocument("ASFORM6MMA")
        ' Management Plan opens the same editor on tab 1.
        AddIn.InDialog(Of frmLesionInput)(visit, "btnManagementPlan", Sub(editor) Assert.Equal(1, SelectedTab(editor)), "btnCancelTop")
        CloseVisit(visit)
    End Sub

    <Fact>
    Public Sub SavedDocumentWritesItsAnnotationRowsOnceAndOneAnnManagerDocument()
        ' One lesion and one biopsy X1 tied to lesion 1, plus a plan tick and a plan comment.
        Dim key As String = SaveVisit(LesionSet({{"1", "Left Posterior, SCJ, HSIL, Raised"}}, {{"X1", "1", "HSIL (AIN 2 P16+; AIN 2/3; AIN 3)"}}),
                                      Sub(editor)
                                          Box(Of CheckBox)(Chart(editor), "cbmpr6mhra").Checked = True
                                          Box(Of TextBox)(Chart(editor), "txtmpcom").Text = "see in 6 months"
                                      End Sub)
        ' Saved again: reopened and OK.
        Save(run.OpenDocument(key))

        ' After two saves there is still one Ann Manager document in folder F1, so the resave
        ' reuses it.
        Assert.Equal(1L, run.Value("select count(*) from xdoc where doctype='ANNMANAGER' and descript='Ann Manager' and fld_id='F1'"))
        ' One AllAnnotations row per visit, even after the resave.
        Assert.Equal(1L, run.Value("select count(*) from AllAnnotations where doc_id=?", key))
        Assert.Equal("ASFORM6MMA", run.Value("select doctype from AllAnnotations where doc_id=? and fld_id='F1'", key))
        Assert.True(CBool(run.Value("select cbmpr6mhra from AllAnnotations where doc_id=?", key)))
        Assert.Equal("see in 6 months", run.Value("select txtmpcom from AllAnnotations where doc_id=?", key))
        ' Each of the four tables has one row after both saves, so the resave replaces the rows
        ' instead of adding to them.
        For Each table In {"Lesionannotations", "Lesionannotationspvs", "Biopsyannotations", "Biopsyannotationspvs"}
            Assert.Equal(1L, run.Value("select count(*) from " & table & " where doc_id=? and fld_id='F1'", key))
        Next
        ' Each descriptor in the string sets its own flag column. lbioped is true because biopsy
        ' X1 is tagged with lesion 1.
        Assert.Equal("1", run.Value("select lesionid from Lesionannotations where doc_id=? and octlpost and locscj and cihsil and conraised and lbioped and not octant", key))
        ' The pvs table keeps the same lesion as text values, and lesbiop reads Yes.
        Assert.Equal("Left Posterior|SCJ|HSIL|Yes", run.Value("select octant||'|'||proxtoscj||'|'||clinimp||'|'||lesbiop from Lesionannotationspvs where doc_id=?", key))
        ' The HSIL histology sets hishsil and leaves hisben false. sentto and resultdt come from
        ' the two pairs that LesionSet adds.
        Assert.Equal("X1|1|Pathology Lab|2024-03-15", run.Value("select bioid||'|'||lesionid||'|'||sentto||'|'||resultdt from Biopsyannotations where doc_id=? and hishsil and not hisben", key))
        ' The biopsy row takes its octant from the lesion it is tagged with.
        Assert.Equal("HSIL (AIN 2 P16+; AIN 2/3; AIN 3)|Left Posterior", run.Value("select histres||'|'||octant from Biopsyannotationspvs where doc_id=?", key))
    End Sub

    <Fact>
    Public Sub LesionSetsListNewestFirstAndAnnManagerLoadsTheChosenOne()
        ' The visits are saved in one order and dated in another, so the list order must come from
        ' CreateDt, not from the order of saving.
        Dim older As String = SaveVisit(LesionSet({{"1", "Anterior"}}, NoBiopsies))
        Dim newest As String = SaveVisit(LesionSet({{"1", "Posterior"}, {"2", "Verge"}}, NoBiopsies))
        Dim oldest As String = SaveVisit(LesionSet({{"1", "Right Lateral"}}, NoBiopsies))
        SetSaved(older, New Date(2023, 12, 5, 9, 0, 0))
        SetSaved(newest, New Date(2024, 1, 10, 9, 0, 0))
        SetSaved(oldest, New Date(2023, 11, 30, 9, 0, 0))

        Dim sets = AllAnnotationsDAL.getAllLesionSets()
        ' The sets are listed newest first by CreateDt.
        Assert.Equal({newest, older, oldest}, sets.Select(Function(s) s.values.doc_id))
        ' display is the saved date in shortDateFormat, then " - " and the doctype.
        Assert.Equal(New Date(2024, 1, 10).ToString(shortDateFormat) & " - ASFORM6MMA", sets(0).display)

        ' run.Show creates the form through the function and returns it once shown.
        Dim manager As frmAnnManager = run.Show(Function() New frmAnnManager)
        AddIn.OnForm(manager, Sub()
                                  Assert.Equal(sets.Select(Function(s) s.display), manager.ListBox1.Items.Cast(Of String)())
                                  manager.ListBox1.SelectedIndex = 0
                                  ' Selecting the first entry loads the newest set, with both of
                                  ' its markers and the diagram index that SaveVisit chose.
                                  Assert.Equal({"1", "2"}, manager.SoAnnotationChartControl1.getAnnotationList().MarkerAnnotations.Select(Function(m) m.Text))
                                  Assert.Equal(2, manager.SoAnnotationChartControl1.getDiagramIndex())
                                  manager.Close()
                              End Sub)
        AddIn.WaitClosed(manager)
    End Sub

    <Fact>
    Public Sub ShowPreviousLesionsOverlaysTheSetBeforeTheLaunchingVisitAndHideRemovesIt()
        Dim first As String = SaveVisit(LesionSet({{"1", "Anterior"}}, NoBiopsies))
        Dim second As String = SaveVisit(LesionSet({{"1", "Posterior"}, {"2", "Verge"}}, NoBiopsies))
        SetSaved(first, New Date(2023, 12, 5, 9, 0, 0))
        SetSaved(second, New Date(2024, 1, 10, 9, 0, 0))

        ' A new visit is laid over the newest set; the newest, reopened, over the one before it.
        For Each launch In {New With {.Doc = "", .Shown = "Posterior"}, New With {.Doc = second, .Shown = "Anterior"}}
            ' An empty Doc means a new visit; otherwise the saved visit is reopened.
            Dim visit As Form = If(launch.Doc = "", run.NewDocument("ASFORM6MMA"), run.OpenDocument(launch.Doc))
            AddIn.InDialog(Of frmLesionInput)(visit, "btnLesions",
                Sub(editor)
                    ' The editor's own annotations are captured before the overlay, so the hide
                    ' can be checked against them.
                    Dim own As String = Chart(editor).getSerializedAnnotations()
                    Dim button As Button = editor.btnShowPreviousLesions
                    button.PerformClick()
                    Assert.Equal("Hide Previous Lesions", button.Text)
                    Dim list = Chart(editor).getAnnotationList()
                    ' The overlaid marker is the locked one labelled "1". Single requires exactly
                    ' one such marker, even when the reopened visit has its own unlocked "1".
                    Dim shown = list.MarkerAnnotations.Single(Function(m) m.Text = "1" AndAlso m.Locked)
                    Assert.Equal(launch.Shown, shown.MarkerAnnotation.Descriptors.Descriptors)
                    Assert.Equal("OrangeRed", shown.Color)
                    ' The overlay adds one callout naming the exam position of the shown set.
                    Assert.Equal("Exam Position: Right Lateral", list.CalloutAnnotations.Single().Text)
                    button.PerformClick()
                    Assert.Equal("Show Previous Lesions", button.Text)
                    ' Hiding restores exactly the editor's own annotations.
                    Assert.Equal(own, Chart(editor).getSerializedAnnotations())
                End Sub, "btnCancelTop")
            CloseVisit(visit)
        Next

        ' Launched from the oldest set there is nothing before it.
        Dim oldest As Form = run.OpenDocument(first)
        AddIn.InDialog(Of frmLesionInput)(oldest, "btnLesions",
            Sub(editor)
                Dim own As String = Chart(editor).getSerializedAnnotations()
                editor.btnShowPreviousLesions.PerformClick()
                ' With no earlier set, the button keeps its text and the chart stays unchanged.
                Assert.Equal("Show Previous Lesions", editor.btnShowPreviousLesions.Text)
                Assert.Equal(own, Chart(editor).getSerializedAnnotations())
            End Sub, "btnCancelTop")
        CloseVisit(oldest)
    End Sub

    <Fact>
    Public Sub HistoryReviewWalksTheStoredLesionsWithOneYesAndOneNo()
        ' The screening visit opens its lesion editor with Button1. It holds two lesions and a
        ' benign biopsy on lesion 1.
        SaveVisit(LesionSet({{"1", "Left Posterior, SCJ, HSIL"}, {"2", "Anterior, Verge, LSIL"}}, {{"X1", "1", "Benign"}}), doctype:="ASFORM", lesions:="Button1")
        ' Started as a form of the larger program starts it (see the lesion history example).
        Dim review As frmReviewLesionHistory = run.Show(Function()
                                                            Dim f As New frmReviewLesionHistory
                                                            ' The build returns True because a stored visit has
                                                            ' lesions. An empty list is then handed in for the
                                                            ' review to fill.
                                                            Assert.True(f.buildLesionHistoryChart(run.Host.SystemUtility.CreateGRI()))
                                                            f.setCurrentLesionList(New SOAnnotationChart.AnnotationList)
                                                            Return f
                                                        End Function)
        Dim draw As frmReviewLesionDraw = Nothing
        AddIn.OnForm(review, Sub()
                                 ' The review starts at lesion 1, and its history chart shows
                                 ' biopsy X1.
                                 Assert.Equal("1", Box(Of TextBox)(review, "txtLesionID").Text)
                                 Assert.Equal("Left Posterior", Box(Of TextBox)(review, "txtOctant").Text)
                                 Assert.Equal("X1", review.SOACHistory.getAnnotationList().BiopsyAnnotations.Single().Text)
                                 Box(Of RadioButton)(review, "rbLesionPresentYes").Checked = True
                                 ' Answering Yes opens a frmReviewLesionDraw. It is taken from the
                                 ' open forms while still on the review's thread, and Single
                                 ' requires exactly one.
                                 draw = Application.OpenForms.OfType(Of frmReviewLesionDraw)().Single()
                             End Sub)
        AddIn.OnForm(draw, Sub()
                               Assert.Equal("Review Lesion History : Draw Lesion 1", draw.Text)
                               ' The redrawn lesion replaces the descriptors and comes with a new
                               ' biopsy X2.
                               draw.SoAnnotationChartControl1.setSerializedAnnotations(LesionSet({{"1", "Left Posterior, SCJ, LSIL"}}, {{"X2", "1", "LSIL (Condyloma; AIN 1; AIN 2 P16-)"}}), False, False)
                               draw.btnOK.PerformClick()
                           End Sub)
        AddIn.OnForm(review, Sub()
                                 ' The review moves on to lesion 2, and answering No to it is the
                                 ' last step.
                                 Assert.Equal("2", Box(Of TextBox)(review, "txtLesionID").Text)
                                 Box(Of RadioButton)(review, "rbLesionPresentNo").Checked = True
                             End Sub)
        ' The review closes by itself after the last lesion is answered.
        AddIn.WaitClosed(review)
        ' Only lesion 1 is kept, as redrawn with X2; lesion 2, answered No, is left out.
        Assert.Equal("1", review.currentLesionList.MarkerAnnotations.Single().Text)
        Assert.Equal("Left Posterior, SCJ, LSIL", review.currentLesionList.MarkerAnnotations.Single().MarkerAnnotation.Descriptors.Descriptors)
        Assert.Equal("X2", review.currentLesionList.BiopsyAnnotations.Single().Text)
    End Sub

    <Fact>
    Public Sub HistoryReviewOfAVisitSavedWithoutLesionsHasNothingToReview()
        Dim visit As Form = run.NewDocument("ASFORM")
        ' The visit is saved without ever opening its lesion editor.
        AddIn.Press(visit, "btnOKTop")
        AddIn.WaitClosed(visit)
        Using review As New frmReviewLesionHistory
            ' An empty argument gives False when no lesion set is stored.
            Assert.False(review.buildLesionHistoryChart(""))
        End Using
    End Sub

    <Fact>
    Public Sub TestFormOpensWithTheChart()
        ' Only the chart's visibility is checked before the form is closed.
        Dim form As frmTest = run.Show(Function() New frmTest)
        AddIn.OnForm(form, Sub()
                               Assert.True(form.SoAnnotationChartControl1.Visible)
                               form.Close()
                           End Sub)
        AddIn.WaitClosed(form)
    End Sub
End Class
