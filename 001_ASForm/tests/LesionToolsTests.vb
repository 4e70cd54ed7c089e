Imports Newtonsoft.Json

' The lesion tools as the visit forms use them: frmLesionInput opened by a visit form's Lesions /
' Management Plan button, the annotation rows AllAnnotationsDAL writes for a saved document, the
' folder's lesion sets (frmAnnManager, Show Previous Lesions), the lesion history review, frmTest.
Public Class LesionToolsTests
    Implements IDisposable

    ReadOnly run As New AddIn()

    Public Sub Dispose() Implements IDisposable.Dispose
        run.Dispose()
    End Sub

    ''' <summary>
    ''' What a visit form does around the lesion editor (ASForm.6MMA.vb btnLesions_Click and
    ''' btnManagementPlan_Click): hands its annotations and cytology to frmLesionInput and, on OK,
    ''' adopts the dialog's chart control.
    ''' </summary>
    Private Class VisitForm
        Inherits Form
        Public Key As String
        Public SOAnnotationChartControl1 As New SOAnnotationChartControl.SOAnnotationChartControl

        Public Sub Lesions()
            Dim frmLI As New frmLesionInput
            Dim FormKey As String = g_ManagerApplication.SystemUtility.CreateGRI
            frmLI.Key = FormKey
            frmLI.LaunchingDocID = Key
            AddHandler frmLI.Closing, AddressOf mdlMain.Closing
            With frmLI.soannOptions.Options
                .ShowSelectTool = True
                .ShowLesionTool = True
                .ShowBiopsyTool = True
                .ShowDrawTool = True
                .ShowMarkerTool = True
            End With
            Forms.Add(FormKey, frmLI)
            Dim returnInfo As String = SOAnnotationChartControl1.getSerializedAnnotations()
            If Not String.IsNullOrEmpty(returnInfo) Then frmLI.SoAnnotationChartControl1.setSerializedAnnotations(returnInfo, False, False)
            frmLI.SoAnnotationChartControl1.setCytologyFields(SOAnnotationChartControl1.getCytologyFields())
            If frmLI.ShowDialog(Me) = DialogResult.OK Then
                frmLI.SoAnnotationChartControl1.getSOAnnotationChartInstance.DeleteAllLockedAndOrangeRedAnnotations()
                SOAnnotationChartControl1 = frmLI.SoAnnotationChartControl1
            End If
        End Sub

        Public Sub ManagementPlan()
            Me.Tag = New FormTag With {.gotoCytology = True}
            Lesions()
            Me.Tag = New FormTag With {.gotoCytology = False}
        End Sub
    End Class

    ''' <summary>Creates a form on an STA thread of its own, runs it there and returns it once shown.</summary>
    Private Shared Function Start(Of T As Form)(ByVal create As Func(Of T)) As T
        Dim form As T = Nothing
        Dim failure As Exception = Nothing
        Dim th As New Threading.Thread(Sub()
                                           Try
                                               form = create()
                                               Application.Run(form)
                                           Catch ex As Exception
                                               failure = ex
                                           End Try
                                       End Sub)
        th.SetApartmentState(Threading.ApartmentState.STA)
        th.IsBackground = True
        th.Start()
        Return WaitFor(Function()
                           If failure IsNot Nothing Then Throw New Exception("start failed", failure)
                           Return If(form IsNot Nothing AndAlso form.IsHandleCreated AndAlso form.Visible, form, Nothing)
                       End Function)
    End Function

    Private Shared Function WaitFor(Of T As Class)(ByVal find As Func(Of T)) As T
        Dim deadline As Date = Now.AddSeconds(30)
        While Now < deadline
            Dim found As T = find()
            If found IsNot Nothing Then Return found
            Threading.Thread.Sleep(50)
        End While
        Throw New TimeoutException("not shown")
    End Function

    Private Function OpenVisit() As VisitForm
        Return Start(Function() New VisitForm With {.Key = run.Host.SystemUtility.CreateGRI()})
    End Function

    ''' <summary>Starts the visit form's button on its thread and returns the lesion editor it opens.</summary>
    Private Shared Function OpenEditor(ByVal visit As VisitForm, ByVal button As Action) As frmLesionInput
        visit.BeginInvoke(button)
        Return WaitFor(Function() mdlMain.Forms.Values.OfType(Of frmLesionInput)().FirstOrDefault(Function(f) f.Visible))
    End Function

    ''' <summary>A lesion set as the chart keeps it: lesions {id, descriptors} and biopsies {id, lesion id, histology}.</summary>
    Private Shared Function LesionSet(ByVal lesions As String(,), ByVal biopsies As String(,)) As String
        Dim list As New SOAnnotationChart.AnnotationList
        For i = 0 To lesions.GetLength(0) - 1
            Dim m As New SOAnnotationChart.MarkerAnnotation
            m.Descriptors.Descriptors = lesions(i, 1)
            m.nvPairList.Add(New SOAnnotationChart.SummaryNameValuePair With {.controlName = "txtIndexLesionNumber", .value = "", .display = False})
            list.MarkerAnnotations.Add(New SOAnnotationChart.AnnotationList.MarkerAnnotationData With {
                .Text = lesions(i, 0), .Tag = "Lesion", .X = 30 + 20 * i, .Y = 40, .LabelX = 35 + 20 * i, .LabelY = 33, .MarkerAnnotation = m})
            list.countList.markerList.Add(lesions(i, 0))
        Next
        For i = 0 To biopsies.GetLength(0) - 1
            Dim b As New SOAnnotationChart.BiopsyAnnotation
            b.Descriptors.Descriptors = biopsies(i, 2)
            b.nvPairList.Add(New SOAnnotationChart.SummaryNameValuePair With {.controlName = "comboBox1", .value = "Pathology Lab"})
            b.nvPairList.Add(New SOAnnotationChart.SummaryNameValuePair With {.controlName = "dateTimePicker1", .value = New Date(2024, 3, 15).ToString(shortDateFormat)})
            list.BiopsyAnnotations.Add(New SOAnnotationChart.AnnotationList.BiopsyAnnotationData With {
                .Text = biopsies(i, 0), .Tag = biopsies(i, 1), .X = 32, .Y = 50, .BiopsyAnnotation = b})
            list.countList.biopsyList.Add(biopsies(i, 1))
        Next
        Return JsonConvert.SerializeObject(list)
    End Function

    Private Shared Function Chart(ByVal json As String) As SOAnnotationChartControl.SOAnnotationChartControl
        Dim control As New SOAnnotationChartControl.SOAnnotationChartControl
        control.setSerializedAnnotations(json, False, False)
        Return control
    End Function

    ''' <summary>
    ''' A visit document saved as the visit forms save one (frmASFORM6MTA.4.vb): the host document,
    ''' its row, the annotations in their file (SaveAnnotationsToFile) and AllAnnotationsDAL.AddDoc.
    ''' </summary>
    Private Function SaveVisit(ByVal control As SOAnnotationChartControl.SOAnnotationChartControl, Optional ByVal key As String = Nothing) As String
        If key Is Nothing Then
            key = run.Host.SystemUtility.CreateGRI()
            run.Folder.documents.Add(key, "ASFORM", "", "HRA Exam Form").Flush()
            run.Value("insert into ASFORM (fld_id, doc_id, createdttm, idiagram) values ('F1', ?, ?, 2)", key, Now.ToString("yyyy-MM-dd HH:mm:ss"))
        End If
        Dim rs As New ADODB.Recordset
        rs.Open("select * from ASFORM where doc_id=[" & key & "]", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        SaveAnnotationsToFile(rs, control.getSerializedAnnotations(), "ASFORM", key, "annotation")
        AllAnnotationsDAL.AddDoc(key, "ASFORM", control, True)
        Return key
    End Function

    ''' <summary>Sets the date a lesion set was saved, written as AllAnnotationsDAL writes it.</summary>
    Private Shared Sub SetSaved(ByVal key As String, ByVal saved As Date)
        Dim rs As New ADODB.Recordset
        rs.Open("select * from AllAnnotations where doc_id=[" & key & "]", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        rs.Fields("CreateDt").Value = saved.ToString(shortDateFormat & " HH:mm:ss")
        rs.Update()
    End Sub

    Private Shared Function SelectedTab(ByVal editor As frmLesionInput) As Integer
        Return editor.SoAnnotationChartControl1.Controls.OfType(Of TabControl)().First().SelectedIndex
    End Function

    Private Shared Function Box(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    <Fact>
    Public Sub LesionsOkHandsTheEditsBackAndCancelDiscardsThem()
        Dim visit As VisitForm = OpenVisit()
        Dim original = visit.SOAnnotationChartControl1
        Dim lesion As String = LesionSet({{"1", "Left Posterior, SCJ, HSIL"}}, New String(-1, 2) {})

        Dim editor As frmLesionInput = OpenEditor(visit, AddressOf visit.Lesions)
        AddIn.OnForm(editor, Sub()
                                 Assert.Equal(0, SelectedTab(editor))
                                 editor.SoAnnotationChartControl1.setSerializedAnnotations(lesion, False, False)
                                 Box(Of CheckBox)(editor.SoAnnotationChartControl1, "cbcrlsil").Checked = True
                                 editor.btnCancelTop.PerformClick()
                             End Sub)
        AddIn.WaitClosed(editor)
        AddIn.OnForm(visit, Sub()
                                Assert.Same(original, visit.SOAnnotationChartControl1)
                                Assert.Equal("", visit.SOAnnotationChartControl1.getSerializedAnnotations())
                                Assert.False(visit.SOAnnotationChartControl1.getCytologyFields().cbcrlsil)
                            End Sub)

        editor = OpenEditor(visit, AddressOf visit.Lesions)
        AddIn.OnForm(editor, Sub()
                                 editor.SoAnnotationChartControl1.setSerializedAnnotations(lesion, False, False)
                                 Box(Of CheckBox)(editor.SoAnnotationChartControl1, "cbcrlsil").Checked = True
                                 editor.btnOKTop.PerformClick()
                             End Sub)
        AddIn.WaitClosed(editor)
        AddIn.OnForm(visit, Sub()
                                Dim list = visit.SOAnnotationChartControl1.getAnnotationList()
                                Assert.Equal("1", list.MarkerAnnotations.Single().Text)
                                Assert.Equal("Left Posterior, SCJ, HSIL", list.MarkerAnnotations.Single().MarkerAnnotation.Descriptors.Descriptors)
                                Assert.True(visit.SOAnnotationChartControl1.getCytologyFields().cbcrlsil)
                                visit.Close()
                            End Sub)
    End Sub

    <Fact>
    Public Sub ManagementPlanOpensTheEditorOnTheCytologyTab()
        Dim visit As VisitForm = OpenVisit()
        Dim editor As frmLesionInput = OpenEditor(visit, AddressOf visit.ManagementPlan)
        AddIn.OnForm(editor, Sub()
                                 Assert.Equal(1, SelectedTab(editor))
                                 editor.btnCancelTop.PerformClick()
                             End Sub)
        AddIn.WaitClosed(editor)
        AddIn.OnForm(visit, Sub() visit.Close())
    End Sub

    <Fact>
    Public Sub SavedDocumentWritesItsAnnotationRowsOnceAndOneAnnManagerDocument()
        Dim control = Chart(LesionSet({{"1", "Left Posterior, SCJ, HSIL, Raised"}}, {{"X1", "1", "HSIL (AIN 2 P16+; AIN 2/3; AIN 3)"}}))
        Box(Of CheckBox)(control, "cbmpr6mhra").Checked = True
        Box(Of TextBox)(control, "txtmpcom").Text = "see in 6 months"
        Dim key As String = SaveVisit(control)
        SaveVisit(control, key)

        Assert.Equal(1L, run.Value("select count(*) from xdoc where doctype='ANNMANAGER' and descript='Ann Manager' and fld_id='F1'"))
        Assert.Equal(1L, run.Value("select count(*) from AllAnnotations where doc_id=?", key))
        Assert.Equal("ASFORM", run.Value("select doctype from AllAnnotations where doc_id=? and fld_id='F1'", key))
        Assert.True(CBool(run.Value("select cbmpr6mhra from AllAnnotations where doc_id=?", key)))
        Assert.Equal("see in 6 months", run.Value("select txtmpcom from AllAnnotations where doc_id=?", key))
        For Each table In {"Lesionannotations", "Lesionannotationspvs", "Biopsyannotations", "Biopsyannotationspvs"}
            Assert.Equal(1L, run.Value("select count(*) from " & table & " where doc_id=? and fld_id='F1'", key))
        Next
        Assert.Equal("1", run.Value("select lesionid from Lesionannotations where doc_id=? and octlpost and locscj and cihsil and conraised and lbioped and not octant", key))
        Assert.Equal("Left Posterior|SCJ|HSIL|Yes", run.Value("select octant||'|'||proxtoscj||'|'||clinimp||'|'||lesbiop from Lesionannotationspvs where doc_id=?", key))
        Assert.Equal("X1|1|Pathology Lab|2024-03-15", run.Value("select bioid||'|'||lesionid||'|'||sentto||'|'||resultdt from Biopsyannotations where doc_id=? and hishsil and not hisben", key))
        Assert.Equal("HSIL (AIN 2 P16+; AIN 2/3; AIN 3)|Left Posterior", run.Value("select histres||'|'||octant from Biopsyannotationspvs where doc_id=?", key))
    End Sub

    <Fact>
    Public Sub LesionSetsListNewestFirstAndAnnManagerLoadsTheChosenOne()
        Dim older As String = SaveVisit(Chart(LesionSet({{"1", "Anterior"}}, New String(-1, 2) {})))
        Dim newest As String = SaveVisit(Chart(LesionSet({{"1", "Posterior"}, {"2", "Verge"}}, New String(-1, 2) {})))
        Dim oldest As String = SaveVisit(Chart(LesionSet({{"1", "Right Lateral"}}, New String(-1, 2) {})))
        SetSaved(older, New Date(2023, 12, 5, 9, 0, 0))
        SetSaved(newest, New Date(2024, 1, 10, 9, 0, 0))
        SetSaved(oldest, New Date(2023, 11, 30, 9, 0, 0))

        Dim sets = AllAnnotationsDAL.getAllLesionSets()
        Assert.Equal({newest, older, oldest}, sets.Select(Function(s) s.values.doc_id))
        Assert.Equal(New Date(2024, 1, 10).ToString(shortDateFormat) & " - ASFORM", sets(0).display)

        Dim manager As frmAnnManager = Start(Function() New frmAnnManager)
        AddIn.OnForm(manager, Sub()
                                  Assert.Equal(sets.Select(Function(s) s.display), manager.ListBox1.Items.Cast(Of String)())
                                  manager.ListBox1.SelectedIndex = 0
                                  Assert.Equal({"1", "2"}, manager.SoAnnotationChartControl1.getAnnotationList().MarkerAnnotations.Select(Function(m) m.Text))
                                  Assert.Equal(2, manager.SoAnnotationChartControl1.getDiagramIndex())
                                  manager.Close()
                              End Sub)
    End Sub

    <Fact>
    Public Sub ShowPreviousLesionsOverlaysTheSetBeforeTheLaunchingVisitAndHideRemovesIt()
        Dim first As String = SaveVisit(Chart(LesionSet({{"1", "Anterior"}}, New String(-1, 2) {})))
        Dim second As String = SaveVisit(Chart(LesionSet({{"1", "Posterior"}, {"2", "Verge"}}, New String(-1, 2) {})))
        SetSaved(first, New Date(2023, 12, 5, 9, 0, 0))
        SetSaved(second, New Date(2024, 1, 10, 9, 0, 0))
        Dim visit As VisitForm = OpenVisit()
        Dim button As Button = Nothing

        ' A new visit is laid over the newest set; an edit of the newest over the one before it.
        For Each launch In {New With {.Doc = visit.Key, .Shown = "Posterior"}, New With {.Doc = second, .Shown = "Anterior"}}
            visit.Key = launch.Doc
            Dim editor As frmLesionInput = OpenEditor(visit, AddressOf visit.Lesions)
            AddIn.OnForm(editor, Sub()
                                     button = editor.btnShowPreviousLesions
                                     button.PerformClick()
                                     Assert.Equal("Hide Previous Lesions", button.Text)
                                     Dim list = editor.SoAnnotationChartControl1.getAnnotationList()
                                     Dim shown = list.MarkerAnnotations.Single(Function(m) m.Text = "1")
                                     Assert.Equal(launch.Shown, shown.MarkerAnnotation.Descriptors.Descriptors)
                                     Assert.True(shown.Locked)
                                     Assert.Equal("OrangeRed", shown.Color)
                                     Assert.Equal("Exam Position: Right Lateral", list.CalloutAnnotations.Single().Text)
                                     button.PerformClick()
                                     Assert.Equal("Show Previous Lesions", button.Text)
                                     Assert.Equal("", editor.SoAnnotationChartControl1.getSerializedAnnotations())
                                     editor.btnCancelTop.PerformClick()
                                 End Sub)
            AddIn.WaitClosed(editor)
        Next

        ' Launched from the oldest set there is nothing before it.
        visit.Key = first
        Dim last As frmLesionInput = OpenEditor(visit, AddressOf visit.Lesions)
        AddIn.OnForm(last, Sub()
                               last.btnShowPreviousLesions.PerformClick()
                               Assert.Equal("Show Previous Lesions", last.btnShowPreviousLesions.Text)
                               Assert.Equal("", last.SoAnnotationChartControl1.getSerializedAnnotations())
                               last.btnCancelTop.PerformClick()
                           End Sub)
        AddIn.WaitClosed(last)
        AddIn.OnForm(visit, Sub() visit.Close())
    End Sub

    <Fact>
    Public Sub HistoryReviewWalksTheStoredLesionsWithOneYesAndOneNo()
        SaveVisit(Chart(LesionSet({{"1", "Left Posterior, SCJ, HSIL"}, {"2", "Anterior, Verge, LSIL"}}, {{"X1", "1", "Benign"}})))
        Dim review As frmReviewLesionHistory = Start(Function()
                                                         Dim f As New frmReviewLesionHistory
                                                         Assert.True(f.buildLesionHistoryChart(run.Host.SystemUtility.CreateGRI()))
                                                         f.setCurrentLesionList(New SOAnnotationChart.AnnotationList)
                                                         Return f
                                                     End Function)
        Dim draw As frmReviewLesionDraw = Nothing
        AddIn.OnForm(review, Sub()
                                 Assert.Equal("1", Box(Of TextBox)(review, "txtLesionID").Text)
                                 Assert.Equal("Left Posterior", Box(Of TextBox)(review, "txtOctant").Text)
                                 Assert.Equal("X1", review.SOACHistory.getAnnotationList().BiopsyAnnotations.Single().Text)
                                 Box(Of RadioButton)(review, "rbLesionPresentYes").Checked = True
                                 draw = Application.OpenForms.OfType(Of frmReviewLesionDraw)().Single()
                             End Sub)
        AddIn.OnForm(draw, Sub()
                               Assert.Equal("Review Lesion History : Draw Lesion 1", draw.Text)
                               draw.SoAnnotationChartControl1.setSerializedAnnotations(LesionSet({{"1", "Left Posterior, SCJ, LSIL"}}, {{"X2", "1", "LSIL (Condyloma; AIN 1; AIN 2 P16-)"}}), False, False)
                               draw.btnOK.PerformClick()
                           End Sub)
        AddIn.OnForm(review, Sub()
                                 Assert.Equal("2", Box(Of TextBox)(review, "txtLesionID").Text)
                                 Box(Of RadioButton)(review, "rbLesionPresentNo").Checked = True
                             End Sub)
        WaitFor(Function() If(review.IsDisposed, review, Nothing))
        Assert.Equal("1", review.currentLesionList.MarkerAnnotations.Single().Text)
        Assert.Equal("Left Posterior, SCJ, LSIL", review.currentLesionList.MarkerAnnotations.Single().MarkerAnnotation.Descriptors.Descriptors)
        Assert.Equal("X2", review.currentLesionList.BiopsyAnnotations.Single().Text)
    End Sub

    <Fact>
    Public Sub TestFormOpensWithTheChart()
        Dim form As frmTest = Start(Function() New frmTest)
        AddIn.OnForm(form, Sub()
                               Assert.True(form.SoAnnotationChartControl1.Visible)
                               form.Close()
                           End Sub)
    End Sub
End Class
