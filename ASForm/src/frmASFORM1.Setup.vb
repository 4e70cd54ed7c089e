' Part of the form that fills the examiner combo box from the "ASFORM.Examiner" lookup, lets F2
' open a lookup picker and then reload that list, loads four exam-position diagrams into the
' annotation chart control, and defaults the date picker to today. Each lookup list arrives as one
' string and is split on line feeds, giving one combo item per piece. The fields mvar_NewDoc,
' diagramList and _diagramIndex hold the state these members set.
Partial Public Class frmASFORM1
    Inherits System.Windows.Forms.Form

    Public Property NewDoc() As Boolean
        Get
            NewDoc = mvar_NewDoc
        End Get
        Set(ByVal Value As Boolean)
            mvar_NewDoc = Value
        End Set
    End Property
    ''' <summary>
    ''' Items are appended without clearing first. By String.Split, a trailing line feed adds an
    ''' empty last item, and an empty list string gives one empty item.
    ''' </summary>
    Private Sub initDropDowns()
        Dim ExaminerList As String
        ExaminerList = g_ManagerApplication.lookups.getValuesList("ASFORM.Examiner", "", False)
        Dim examinerArray() As String
        examinerArray = ExaminerList.Split(vbLf)
        Dim examiner As String
        For Each examiner In examinerArray
            ddlExaminer1.Items.Add(examiner)
        Next

    End Sub
    Private Sub ddlExaminer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ddlExaminer1.KeyUp
        If e.KeyCode = Keys.F2 Then
            Dim ddl As ComboBox = DirectCast(sender, ComboBox)
            ' A Nothing or empty result from the picker leaves the text already in the box
            ' unchanged.
            Dim itemValue As String = g_ManagerApplication.lookups.UserSelect("ASFORM.Examiner", "", "", False, "Examiner:")
            If (Not itemValue Is Nothing) AndAlso (itemValue <> "") Then
                ddl.Text = itemValue
            End If
            Dim ExaminerList As String
            ExaminerList = g_ManagerApplication.lookups.getValuesList("ASFORM.Examiner", "", False)

            Debug.Write(ExaminerList)
            Dim examinerArray() As String
            examinerArray = ExaminerList.Split(vbLf)
            Dim examiner As String
            ' Clearing before refilling keeps the items from doubling on each F2 press.
            ddlExaminer1.Items.Clear()
            For Each examiner In examinerArray
                ddlExaminer1.Items.Add(examiner)
            Next
        End If
    End Sub
    ''' <summary>
    ''' A fresh options object with the four positions in this fixed order is built on every call. i
    ''' is passed with it to setDiagrams and is also recorded in _diagramIndex.
    ''' </summary>
    Private Sub setDiagramsOnChartControl(ByVal i As Integer)

        diagramList = New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions
        With diagramList
            .Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {.Title = "Exam Position: Lithotomy", .FileName = "lithotomy.png"})
            .Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {.Title = "Exam Position: Posterior or Knee-Chest", .FileName = "posterior-kneechest.png"})
            .Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {.Title = "Exam Position: Right Lateral", .FileName = "right-lateral.png"})
            .Diagrams.Add(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions.Diagram() With {.Title = "Exam Position: Left Lateral", .FileName = "left-lateral.png"})

        End With

        Me.SOAnnotationChartControl1.setDiagrams(diagramList, i)
        _diagramIndex = i
    End Sub
    Private Sub defaultDateToToday()
        mtxtdate.Checked = True
        ' Value rather than Text: Mono parses a picker's Text in its current (blank) custom format.
        mtxtdate.Value = DateTime.Today
    End Sub
    Private Sub ann_CurrentAnnotationType_Changed()
        ' Each change of annotation type rebuilds the lesion rows in full.
        buildLesionRows()
    End Sub

    Private Sub frmASFORM1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub
End Class
