' Hosts an annotation chart for entering lesions on a diagram, configured on load from the public
' fields that the caller sets before showing the form. Load restores the saved size and position,
' picks the starting tab from the owner's tag, and applies the diagram options. OK and Cancel set
' the dialog result, and only OK sets Saved. A toggle button overlays an earlier visit's lesions
' by loading them through a hidden annotation-manager form, and a second click removes them.
Imports SOAnnotationChart.Patient_Chart

Public Class frmLesionInput
    Public Key As String
    Public soannOptions As New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions
    Public diagramIndex As Integer
    Public LaunchingDocID As String
    Private Sub frmLesionInput_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        AlnoRix.SizePositionRetainer.loadSizePosition(Me)

        SoAnnotationChartControl1.g_ManagerApplication = g_ManagerApplication

        'Open Photos by default for cytology ASF
        Try
            With Owner
                ' If Owner is Nothing or its Tag is not a FormTag, this throws and the Catch falls
                ' back to tab 0.
                If CType(.Tag, FormTag).gotoCytology = True Then
                    SoAnnotationChartControl1.selectTab(1)
                Else
                    SoAnnotationChartControl1.selectTab(0)
                End If
            End With

        Catch ex As Exception
            SoAnnotationChartControl1.selectTab(0)
        End Try
        Try
            Saved = False
            Dim g As System.Guid
            g = Guid.NewGuid()
            SoAnnotationChartControl1.setParentForm(Me)
            ' An index of -1 is mapped to the first diagram before it is applied.
            If diagramIndex = -1 Then
                diagramIndex = 0
            End If
            SoAnnotationChartControl1.setDiagrams(soannOptions, diagramIndex)

            SoAnnotationChartControl1.setOptions(soannOptions)

        Catch ex As Exception
            ' Any exception from applying the diagrams or options shows this message and closes
            ' the form.
            MsgBox("DiagramList not in the correct format")
            Me.Close()
        End Try

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelTop.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOKTop.Click
        Saved = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Returns the lesion-set index just after the launching visit's set. With 3 sets, a match at
    ''' k=0 gives 1, no match gives 0, and a match at the last set (k=2) gives -1.
    ''' </summary>
    Private Function getPreviousLesion()

        Dim lesionSets As List(Of AllAnnotationsDAL.LesionSet)
        lesionSets = AllAnnotationsDAL.getAllLesionSets()

        'Start searching for a lesion set at the launching visit
        Dim launchColumn As Integer = -1

        For k = 0 To lesionSets.Count - 1
            If lesionSets.Item(k).values.doc_id = LaunchingDocID Then
                launchColumn = k
                Exit For
            End If
        Next

        'If not found, then should show most recent lesion at previous lesion column
        If launchColumn = lesionSets.Count - 1 Then
            ' With zero sets, Count-1 is -1 and equals the unmatched launchColumn, so this guard
            ' makes the function return 0 instead of -1.
            If lesionSets.Count > 0 Then
                launchColumn = -2
            End If
        End If

        Return launchColumn + 1
    End Function

    Private Sub btnShowPreviousLesions_Click(sender As System.Object, e As System.EventArgs) Handles btnShowPreviousLesions.Click

        If btnShowPreviousLesions.Text = "Show Previous Lesions" Then

            Dim index As Integer = getPreviousLesion()


            ' An index of -1 means there is nothing after the launching visit, so nothing is
            ' loaded and the button text stays the same.
            If index > -1 Then
                Dim annManager As New frmAnnManager()
                annManager.Visible = False
                annManager.WindowState = FormWindowState.Minimized
                ' Show then Hide runs the manager's Load handler without leaving the form visible,
                ' before ListBox1 is read.
                annManager.Show()
                annManager.Hide()

                If annManager.ListBox1.Items.Count > 0 Then
                    annManager.ListBox1.SelectedIndex = index

                    Dim annString = annManager.SoAnnotationChartControl1.getSerializedAnnotations
                    Dim diaTitle = annManager.ListBox1.Text
                    SoAnnotationChartControl1.setSerializedAnnotations(annString, True, True)
                    btnShowPreviousLesions.Text = "Hide Previous Lesions"

                    SoAnnotationChartControl1.writeText(4, 7, annManager.SoAnnotationChartControl1.getSelectedDiagramTitle())
                End If

                annManager.Close()

            Else
                btnShowPreviousLesions.Text = "Show Previous Lesions"
            End If
        Else

            btnShowPreviousLesions.Text = "Show Previous Lesions"
            ' The hide step deletes every locked and orange-red annotation on the chart.
            SoAnnotationChartControl1.getSOAnnotationChartInstance.DeleteAllLockedAndOrangeRedAnnotations()
        End If


    End Sub

    Private Sub frmLesionInput_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize

        ' Keeps Panel1 filling the form, leaving 40 pixels below its top offset and 30 pixels of
        ' width.
        Panel1.Height = Me.Height - (Panel1.Top + 40)
        Panel1.Width = Me.Width - 30

    End Sub

End Class
