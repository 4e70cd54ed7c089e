Imports SOAnnotationChart

''' <summary>
''' Review form for re-drawing one existing lesion: the caller sets the parent, diagrams, lesion ID
''' and biopsies, and the drawn annotations go back to the parent when the form closes.
''' </summary>
Public Class frmReviewLesionDraw
    ''' <summary>
    ''' Stays empty until setLesionID is called.
    ''' </summary>
    Private _LesionID As String = ""
    Private _parentForm As frmReviewLesionHistory
    ''' <summary>
    ''' Closing by any route, including the OK button, hands the drawn annotations back, so
    ''' setParent must be called before this form closes.
    ''' </summary>
    Private Sub frmReviewLesionDraw_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The chart control's full annotation list is handed over, not only the annotations drawn
        ' with this lesion ID.
        _parentForm.drawExistingLesionDone(SoAnnotationChartControl1.getAnnotationList())

    End Sub
    Public Sub setParent(ByRef parentForm As frmReviewLesionHistory)
        _parentForm = parentForm
    End Sub
    Private Sub frmReviewLesionDraw_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        AlnoRix.SizePositionRetainer.loadSizePosition(Me)

        SoAnnotationChartControl1.g_ManagerApplication = g_ManagerApplication
        SoAnnotationChartControl1.setParentForm(Me)
        ' The tools and the diagram selection are hidden, and then the lesion tool's click handler
        ' is invoked directly, so the chart opens with the lesion tool already active.
        SoAnnotationChartControl1.hideAllTools()
        SoAnnotationChartControl1.hideDiagramSelection()
        SoAnnotationChartControl1.btnLesionTool_Click(sender, e)
        ' Brings the instruction text into view, in case the form's scrollable area starts away
        ' from it.
        Me.ScrollControlIntoView(txtInstructions)
    End Sub

    Public Sub setDiagrams(diagramList As SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions, selectIndex As Integer)
        SoAnnotationChartControl1.setDiagrams(diagramList, selectIndex)
    End Sub

    ''' <summary>
    ''' curIndex is zero-based and totalCount is shown as is; e.g. 0 and 3 give "lesion 1 of 3".
    ''' </summary>
    Public Sub setLesionID(LesionID As String, curIndex As Integer, totalCount As Integer)
        _LesionID = LesionID
        Me.Text = "Review Lesion History : Draw Lesion " + LesionID
        ' The chart control is given this ID as its lesion ID override.
        SoAnnotationChartControl1.setLesionIDOverride(_LesionID)
        setInstructions(curIndex, totalCount)
    End Sub
    Public Sub setLesionBiopsies(biopsies As List(Of AnnotationList.BiopsyAnnotationData), allBiopsies As List(Of AnnotationList.BiopsyAnnotationData))
        SoAnnotationChartControl1.setLesionBiopsies(biopsies, allBiopsies)
    End Sub

    Public Sub setInstructions(curIndex As Integer, totalCount As Integer)
        txtInstructions.Text = "Re-draw lesion " + (curIndex + 1).ToString + " of " + totalCount.ToString + ":" + System.Environment.NewLine + "Select appropriate descriptors, and specify any new biopsies." + System.Environment.NewLine + "When complete, close this window to move on to the next lesion."
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' Closing raises FormClosed, which passes the annotations to the parent form.
        Me.Close()
    End Sub
End Class
