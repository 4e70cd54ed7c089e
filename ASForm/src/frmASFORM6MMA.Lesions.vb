' Fills the examiner drop-down from a newline-separated lookup list, and lets F2 pick a new
' examiner and reload that list. The lesions button opens a lesion-input dialog seeded with this
' form's annotations, diagrams and cytology fields, and takes over that dialog's chart control
' when the user confirms. The management-plan button runs the same path with the form's Tag set to
' a FormTag whose gotoCytology is True. Visit-number text is cleared when it is not an integer,
' and resizing keeps Panel1 fitted to the form.
Imports ASForm.mdlMain
Imports SOAnnotationChartControl.SOAnnotationChartControl


Partial Public Class frmASFORM6MMA
    Inherits System.Windows.Forms.Form

    Public Key As String

    Private Sub initDropDowns()
        Dim oList() As String
        Dim ddText As String
        ' Each line of the lookup result becomes one item, so an empty result still adds one blank
        ' entry.
        oList = g_ManagerApplication.lookups.getValuesList("ASFORM.Examiner", "", False).Split(vbLf)
        For Each ddText In oList
            ddlExaminer1.Items.Add(ddText)
        Next
    End Sub


    Private Sub ddlExaminer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ddlExaminer1.KeyUp

        If e.KeyCode = Keys.F2 Then
            Dim oCombo As ComboBox
            oCombo = CType(sender, ComboBox)
            Dim newEntry As String = g_ManagerApplication.lookups.UserSelect("ASFORM.Examiner", "", "", False, "Examiner:")
            ' Comparing Nothing with "" is True in VB, so a cancelled or empty choice leaves the
            ' current text unchanged.
            If Not (newEntry Is Nothing) And newEntry <> "" Then oCombo.Text = newEntry
            Dim examinerList As String = g_ManagerApplication.lookups.getValuesList("ASFORM.Examiner", "", False)
            Dim oList() As String
            Dim ddText As String
            Debug.Write(examinerList)
            oList = examinerList.Split(vbLf)
            ' The list is cleared before reloading so entries are not duplicated, even when no
            ' examiner was picked.
            ddlExaminer1.Items.Clear()
            For Each ddText In oList
                ddlExaminer1.Items.Add(ddText)
            Next
        End If


    End Sub

    Private Sub btnLesions_Click(sender As Object, e As EventArgs) Handles btnLesions.Click
        Dim frmLI As New frmLesionInput
        ' The new key names both the dialog and its entry in Forms, and this form's Key becomes
        ' the dialog's LaunchingDocID.
        Dim FormKey As String = g_ManagerApplication.SystemUtility.CreateGRI
        frmLI.Key = FormKey
        frmLI.LaunchingDocID = Key
        AddHandler frmLI.Closing, AddressOf mdlMain.Closing
        With frmLI.soannOptions.Options
            .ShowSelectTool = True
            .ShowLesionTool = True
            .ShowAutoRevert = False
            .ShowBiopsyTool = True
            .ShowColorTool = True
            .ShowDrawTool = True
            .ShowInjuryTool = True
            .ShowLineThickness = True
            .ShowMarkerTool = True
            .ShowRectangleTool = True
            .ShowTextTool = True
        End With
        ' pass the annotations
        Forms.Add(FormKey, frmLI)
        Dim returnInfo As String = SOAnnotationChartControl1.getSerializedAnnotations()
        ' Annotations, diagram index and diagrams are copied only when the chart has serialized
        ' content, so an empty chart opens the dialog blank.
        If Not String.IsNullOrEmpty(returnInfo) Then
            frmLI.diagramIndex = _diagramIndex
            frmLI.soannOptions.Diagrams = diagramList.Diagrams
            frmLI.SoAnnotationChartControl1.setSerializedAnnotations(returnInfo, False, False)
            frmLI.SoAnnotationChartControl1.isNewDoc = NewDoc
            frmLI.SoAnnotationChartControl1.isInTreatmentArm = False
        End If


        Dim cytologyFields As SOAnnotationChartControl.SOAnnotationChartControl.CytologyFields
        cytologyFields = SOAnnotationChartControl1.getCytologyFields()
        If Not cytologyFields Is Nothing Then frmLI.SoAnnotationChartControl1.setCytologyFields(cytologyFields)
        ' On OK this form's chart field is replaced by the dialog's control, so the dialog is
        ' disposed only on cancel.
        If frmLI.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            frmLI.SoAnnotationChartControl1.getSOAnnotationChartInstance.DeleteAllLockedAndOrangeRedAnnotations()
            SOAnnotationChartControl1 = frmLI.SoAnnotationChartControl1
            _diagramIndex = SOAnnotationChartControl1.getDiagramIndex()
        Else
            frmLI.Dispose()
        End If
        frmLI = Nothing

    End Sub

    Private Sub txtVisitNumber_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVisitNumber.KeyUp
        Dim num As Integer

        ' Runs on every key release, so "12a" becomes empty and a lone "-" is wiped at once.
        If Not Integer.TryParse(txtVisitNumber.Text, num) Then
            txtVisitNumber.Text = ""
        End If


    End Sub


    Private Sub btnManagementPlan_Click(sender As Object, e As EventArgs) Handles btnManagementPlan.Click
        Me.Tag = New FormTag With {.gotoCytology = True}
        btnLesions_Click(sender, e)
        Me.Tag = New FormTag With {.gotoCytology = False}
    End Sub


    Private Sub frmASFORM6MMA_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' The panel's bottom stays 40 pixels above the form's height, so a form 600 high with the
        ' panel at top 100 gives a height of 460.
        Panel1.Height = Me.Height - (Panel1.Top + 40)
        Panel1.Width = Me.Width - 30
    End Sub


End Class
