Imports SOAnnotationChartControl
Imports SOAnnotationChart
Partial Public Class frmASFORM6MTA
    Inherits System.Windows.Forms.Form



    Private Sub ddlExaminer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ddlExaminer1.KeyUp
        If e.KeyCode = Keys.F2 Then
            Dim cmb As ComboBox = CType(sender, ComboBox)

            Dim examiner As String = g_ManagerApplication.lookups.UserSelect("ASFORM.Examiner", "", "", False, "Examiner:")
            ' Nothing or an empty result leaves the current text unchanged.
            If (examiner IsNot Nothing AndAlso examiner <> "") Then
                cmb.Text = examiner

            End If

            Dim list As String = g_ManagerApplication.lookups.getValuesList("ASFORM.Examiner", "", False)
            Debug.Write(list)
            Dim items As String() = list.Split(ControlChars.Lf)
            ' Clearing first keeps a repeated F2 from duplicating entries.
            ddlExaminer1.Items.Clear()


            For Each item As String In items
                ddlExaminer1.Items.Add(item)
            Next
        End If
    End Sub

    Private Sub btnLesions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLesions.Click
        Dim w As New frmLesionInput
        Dim newKey As String
        Dim annotations As String
        Dim cytologyFields As SOAnnotationChartControl.SOAnnotationChartControl.CytologyFields

        newKey = g_ManagerApplication.SystemUtility.CreateGRI()
        w.Key = newKey
        w.LaunchingDocID = Me.Key
        AddHandler w.Closing, AddressOf mdlMain.Closing
        w.soannOptions.Options.ShowSelectTool = True
        w.soannOptions.Options.ShowLesionTool = True
        w.soannOptions.Options.ShowAutoRevert = False
        w.soannOptions.Options.ShowBiopsyTool = True
        w.soannOptions.Options.ShowColorTool = True
        w.soannOptions.Options.ShowDrawTool = True
        w.soannOptions.Options.ShowInjuryTool = True
        w.soannOptions.Options.ShowLineThickness = True
        w.soannOptions.Options.ShowMarkerTool = True
        w.soannOptions.Options.ShowRectangleTool = True
        w.soannOptions.Options.ShowTextTool = True

        Forms.Add(newKey, w)
        annotations = SOAnnotationChartControl1.getSerializedAnnotations()
        ' Diagram choice, diagram list and annotations pass only when annotations already exist.
        ' Once they do, diagramList must be set.
        If Not String.IsNullOrEmpty(annotations) Then
            w.diagramIndex = _diagramIndex
            w.soannOptions.Diagrams = diagramList.Diagrams
            w.SoAnnotationChartControl1.setSerializedAnnotations(annotations, False, False)
            w.SoAnnotationChartControl1.isNewDoc = NewDoc
            w.SoAnnotationChartControl1.isInTreatmentArm = True
        End If
        cytologyFields = SOAnnotationChartControl1.getCytologyFields
        ' Cytology fields are copied whether or not annotations exist.
        If Not cytologyFields Is Nothing Then
            w.SoAnnotationChartControl1.setCytologyFields(cytologyFields)
        End If
        If w.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            w.SoAnnotationChartControl1.getSOAnnotationChartInstance.DeleteAllLockedAndOrangeRedAnnotations()
            ' On OK the form takes over the dialog's chart control, so the next opening reads its
            ' annotations. Locked and orange-red annotations are removed first and never carried
            ' back.
            SOAnnotationChartControl1 = w.SoAnnotationChartControl1
            _diagramIndex = SOAnnotationChartControl1.getDiagramIndex()
        End If
        w = Nothing
    End Sub

    Private Sub txtVisitNumber_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVisitNumber.KeyUp

        Dim value As Integer
        ' Any text that does not parse as Int32 clears the box, including a number above
        ' 2147483647.
        If Not Integer.TryParse(txtVisitNumber.Text, value) Then
            txtVisitNumber.Text = ""
        End If

    End Sub

    Private Sub btnManagementPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManagementPlan.Click
        Me.Tag = New FormTag() With {.gotoCytology = True}
        btnLesions_Click(sender, e)
        Me.Tag = New FormTag() With {.gotoCytology = False}

    End Sub

    Private Sub frmASFORM6MTA_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Example: height 600 and top 50 give a panel height of 510.
        Panel1.Height = Me.Height - (Panel1.Top + 40)
        Panel1.Width = Me.Width - 30

    End Sub
End Class
