' Partial form code that opens a lesion-annotation dialog, loads examiner choices and keeps the
' visit number numeric. The lesion button builds a new dialog under a fresh key, copies this
' form's annotations, diagrams and cytology fields into it, and shows it modally. On OK the
' dialog's chart control replaces this form's own. The management-plan button runs the same path
' with a cytology flag set in this form's Tag.
Imports SOAnnotationChartControl
Imports SOAnnotationChart
Partial Public Class frmASFORM6MTA
    Inherits System.Windows.Forms.Form



    Private Sub ddlExaminer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ddlExaminer1.KeyUp
        If e.KeyCode = Keys.F2 Then
            Dim cmb As ComboBox = CType(sender, ComboBox)

            ' F2 opens a lookup; a non-empty pick becomes the combo text, otherwise the text is
            ' left alone.
            Dim examiner As String = g_ManagerApplication.lookups.UserSelect("ASFORM.Examiner", "", "", False, "Examiner:")
            If (examiner IsNot Nothing AndAlso examiner <> "") Then
                cmb.Text = examiner

            End If

            Dim list As String = g_ManagerApplication.lookups.getValuesList("ASFORM.Examiner", "", False)
            Debug.Write(list)
            ' The value list is line-feed separated; the list is rebuilt from scratch so repeated
            ' F2 presses do not duplicate entries.
            Dim items As String() = list.Split(ControlChars.Lf)
            ddlExaminer1.Items.Clear()


            For Each item As String In items
                ddlExaminer1.Items.Add(item)
            Next
        End If
    End Sub

    Private Sub btnLesions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLesions.Click
        Dim frmLI As New frmLesionInput
        Dim newKey As String
        Dim annotations As String
        Dim cytologyFields As SOAnnotationChartControl.SOAnnotationChartControl.CytologyFields

        ' The new key identifies the dialog both in Forms and to the dialog itself, while
        ' LaunchingDocID links it back to this form.
        newKey = g_ManagerApplication.SystemUtility.CreateGRI()
        frmLI.Key = newKey
        frmLI.LaunchingDocID = Me.Key
        AddHandler frmLI.Closing, AddressOf mdlMain.Closing
        frmLI.soannOptions.Options.ShowSelectTool = True
        frmLI.soannOptions.Options.ShowLesionTool = True
        frmLI.soannOptions.Options.ShowAutoRevert = False
        frmLI.soannOptions.Options.ShowBiopsyTool = True
        frmLI.soannOptions.Options.ShowColorTool = True
        frmLI.soannOptions.Options.ShowDrawTool = True
        frmLI.soannOptions.Options.ShowInjuryTool = True
        frmLI.soannOptions.Options.ShowLineThickness = True
        frmLI.soannOptions.Options.ShowMarkerTool = True
        frmLI.soannOptions.Options.ShowRectangleTool = True
        frmLI.soannOptions.Options.ShowTextTool = True

        Forms.Add(newKey, frmLI)
        annotations = SOAnnotationChartControl1.getSerializedAnnotations()
        ' Diagram index, diagrams and flags are only passed when there are annotations to load; an
        ' empty chart opens with the dialog's defaults.
        If Not String.IsNullOrEmpty(annotations) Then
            frmLI.diagramIndex = _diagramIndex
            frmLI.soannOptions.Diagrams = diagramList.Diagrams
            frmLI.SoAnnotationChartControl1.setSerializedAnnotations(annotations, False, False)
            frmLI.SoAnnotationChartControl1.isNewDoc = NewDoc
            frmLI.SoAnnotationChartControl1.isInTreatmentArm = True
        End If
        cytologyFields = SOAnnotationChartControl1.getCytologyFields
        If Not cytologyFields Is Nothing Then
            frmLI.SoAnnotationChartControl1.setCytologyFields(cytologyFields)
        End If
        If frmLI.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' On OK this form takes over the dialog's chart control, so the dialog is not disposed
            ' here.
            frmLI.SoAnnotationChartControl1.getSOAnnotationChartInstance.DeleteAllLockedAndOrangeRedAnnotations()
            SOAnnotationChartControl1 = frmLI.SoAnnotationChartControl1
            _diagramIndex = SOAnnotationChartControl1.getDiagramIndex()
        Else
            frmLI.Dispose()
        End If
        frmLI = Nothing
    End Sub

    Private Sub txtVisitNumber_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVisitNumber.KeyUp

        Dim value As Integer
        ' Any text that is not a whole number is wiped, e.g. "12a" or a lone "-" becomes empty,
        ' while "-5" is kept.
        If Not Integer.TryParse(txtVisitNumber.Text, value) Then
            txtVisitNumber.Text = ""
        End If

    End Sub

    Private Sub btnManagementPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManagementPlan.Click
        ' The cytology flag is true only while the modal dialog runs, then reset.
        Me.Tag = New FormTag() With {.gotoCytology = True}
        btnLesions_Click(sender, e)
        Me.Tag = New FormTag() With {.gotoCytology = False}

    End Sub

    Private Sub frmASFORM6MTA_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Keeps fixed margins, e.g. form height 600 with Panel1.Top 50 gives a panel height of
        ' 510, and width 800 gives 770.
        Panel1.Height = Me.Height - (Panel1.Top + 40)
        Panel1.Width = Me.Width - 30

    End Sub
End Class
