' Handles the form's startup and its lesion diagram workflow. On load it restores the saved size
' and position, attaches date pickers to the masked date fields, sets up the drop-downs and radio
' controls, calls loadForm, and puts the caret in the study ID box. The lesions button opens a
' modal lesion editor filled with this form's annotations, diagrams and cytology fields. On OK,
' this form adopts the editor's chart control as its own. The management plan button takes the
' same path, but with a cytology flag set in the form's Tag.
Imports SOAnnotationChartControl
Imports SOAnnotationChart

Imports Newtonsoft.Json

Partial Public Class frmASFORMIVTFTA
    Inherits System.Windows.Forms.Form

    Private Sub frmASFORMIVTFTA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AlnoRix.SizePositionRetainer.loadSizePosition(Me)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtdate, shortDateFormat)
        ' This picker also carries a 12-hour time with an AM/PM designator.
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtpregtmperf, shortDateFormat & " hh:mm tt")
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtttsasd, shortDateFormat)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtttsed8w, shortDateFormat)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtttssd8w, shortDateFormat)

        initDropDowns()
        buildRBControls()
        loadForm()
        startOnStudyID()
    End Sub
    Private Sub startOnStudyID()
        txtstudyid.Select()
        ' The second Select moves the caret to the end without highlighting anything, so typing
        ' adds to the existing study ID.
        txtstudyid.Select(txtstudyid.TextLength, 0)
    End Sub

    Private Sub btnLesions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLesions.Click
        Dim lesionInput As New frmLesionInput
        ' One generated key serves as both the editor's Key and its entry in Forms.
        Dim lesionInputKey As String = g_ManagerApplication.SystemUtility.CreateGRI

        lesionInput.Key = lesionInputKey
        lesionInput.LaunchingDocID = Key
        AddHandler lesionInput.Closing, AddressOf mdlMain.Closing
        lesionInput.soannOptions.Options.ShowSelectTool = True
        lesionInput.soannOptions.Options.ShowLesionTool = True
        ' Every tool set here is shown except auto revert.
        lesionInput.soannOptions.Options.ShowAutoRevert = False
        lesionInput.soannOptions.Options.ShowBiopsyTool = True
        lesionInput.soannOptions.Options.ShowColorTool = True
        lesionInput.soannOptions.Options.ShowDrawTool = True
        lesionInput.soannOptions.Options.ShowInjuryTool = True
        lesionInput.soannOptions.Options.ShowLineThickness = True
        lesionInput.soannOptions.Options.ShowMarkerTool = True
        lesionInput.soannOptions.Options.ShowRectangleTool = True
        lesionInput.soannOptions.Options.ShowTextTool = True

        Forms.Add(lesionInputKey, lesionInput)

        Dim annotations As String = SOAnnotationChartControl1.getSerializedAnnotations
        ' When this chart has no annotations, the editor keeps its own diagram defaults. Cytology
        ' fields are copied separately, whenever they are not Nothing.
        If Not String.IsNullOrEmpty(annotations) Then
            lesionInput.diagramIndex = _diagramIndex
            lesionInput.soannOptions.Diagrams = diagramList.Diagrams
            lesionInput.SoAnnotationChartControl1.setSerializedAnnotations(annotations, False, False)
            lesionInput.SoAnnotationChartControl1.isNewDoc = NewDoc
            lesionInput.SoAnnotationChartControl1.isInTreatmentArm = True
        End If
        Dim cytoFlds As SOAnnotationChartControl.SOAnnotationChartControl.CytologyFields = SOAnnotationChartControl1.getCytologyFields
        If Not cytoFlds Is Nothing Then
            lesionInput.SoAnnotationChartControl1.setCytologyFields(cytoFlds)
        End If

        If lesionInput.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The editor is disposed only on cancel, because on OK its chart control stays in use
            ' here.
            lesionInput.SoAnnotationChartControl1.getSOAnnotationChartInstance.DeleteAllLockedAndOrangeRedAnnotations()
            SOAnnotationChartControl1 = lesionInput.SoAnnotationChartControl1
            _diagramIndex = SOAnnotationChartControl1.getDiagramIndex
        Else
            lesionInput.Dispose()
        End If

        lesionInput = Nothing
    End Sub

    Private Sub txtVisitNumber_KeyUp(sender As Object, e As KeyEventArgs) Handles txtVisitNumber.KeyUp
        Dim x As Integer
        ' Any text that is not a whole Integer is cleared. For example, "12a" becomes "", while
        ' "-3" is kept.
        If Not Integer.TryParse(txtVisitNumber.Text, x) Then
            txtVisitNumber.Text = ""
        End If

    End Sub

    Private Sub btnManagementPlan_Click(sender As Object, e As EventArgs) Handles btnManagementPlan.Click
        Dim frmTag As New FormTag
        frmTag.gotoCytology = True
        ' ShowDialog blocks inside btnLesions_Click, so gotoCytology stays True for the editor's
        ' whole life and is reset afterwards.
        Me.Tag = frmTag

        btnLesions_Click(sender, e)

        frmTag = New FormTag
        frmTag.gotoCytology = False
        Me.Tag = frmTag
    End Sub

    Private Sub frmASFORMIVTFTA_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' With a form height of 700 and Panel1.Top of 60, the panel is 600 high, leaving a
        ' 40-pixel bottom margin.
        Panel1.Height = Me.Height - (Panel1.Top + 40)
        Panel1.Width = Me.Width - 30
    End Sub

End Class
