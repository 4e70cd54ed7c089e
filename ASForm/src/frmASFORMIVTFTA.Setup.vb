' Keeps the annotation chart's descriptor header in step with the study ID and date fields,
' rebuilding it through createHeaderText whenever either one changes. The examiner,
' pregnancy-performed-by and pregnancy-test-type combo boxes are filled from application lookup
' lists. Pressing F2 in the examiner box opens the lookup picker, copies a non-empty choice into
' the box and reloads its items.
Imports System.Data.OleDb
Imports System.Diagnostics
Imports system.ComponentModel

Partial Public Class frmASFORMIVTFTA
    Inherits System.Windows.Forms.Form

#Region "Variable Declarations"

    ''' <summary>
    ''' Reads and writes the mvar_NewDoc field directly, with no other side effect.
    ''' </summary>
    Public Property NewDoc() As Boolean
        Get
            Return mvar_NewDoc
        End Get
        Set(value As Boolean)
            mvar_NewDoc = value
        End Set
    End Property

    Private Sub defaultDateToToday()
        ' Checking the picker first makes the default date count as entered. Assigning Value then
        ' raises ValueChanged, which rebuilds the chart header.
        mtxtdate.Checked = True
        mtxtdate.Value = DateTime.Today
    End Sub

    Private Sub txtstudyid_TextChanged(sender As Object, e As EventArgs) Handles txtstudyid.TextChanged
        ' Both handlers pass the current study ID and the picker's displayed date text, so an edit
        ' to either field yields a header built from both values.
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(txtstudyid.Text, mtxtdate.Text))
    End Sub

    Private Sub mtxtdate_ValueChanged(sender As Object, e As EventArgs) Handles mtxtdate.ValueChanged
        SOAnnotationChartControl1.changeDescriptorImageHeaderText(createHeaderText(txtstudyid.Text, mtxtdate.Text))
    End Sub

    Private Sub initDropDowns()

        ' Each list arrives as one string, and splitting it on line feeds gives one combo item per
        ' value.
        For Each t As String In CStr(g_ManagerApplication.lookups.getValuesList("ASFORM.Examiner", "", False)).Split(vbLf)
            exmnr1.Items.Add(t)
        Next
        For Each t As String In CStr(g_ManagerApplication.lookups.getValuesList("ASFORM.PregPerfBy", "", False)).Split(vbLf)
            ddlPregPerfBy.Items.Add(t)
        Next
        For Each t As String In CStr(g_ManagerApplication.lookups.getValuesList("ASFORM.PregTestType", "", False)).Split(vbLf)
            ddlPregTestType.Items.Add(t)
        Next

    End Sub

    Private Sub ddlExaminer_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles exmnr1.KeyUp
        If (e.KeyCode = System.Windows.Forms.Keys.F2) Then 'let the user pick an examiner if the key F2 is pressed.
            Dim oCombo As System.Windows.Forms.ComboBox = CType(sender, System.Windows.Forms.ComboBox)
            Dim result As String = CStr(g_ManagerApplication.lookups.UserSelect("ASFORM.Examiner", "", "", False, "Examiner:"))
            ' A Nothing or empty result leaves the text already in the box unchanged.
            If (Not result Is Nothing And result <> "") Then
                oCombo.Text = result
            End If
            Dim vals As String = CStr(g_ManagerApplication.lookups.getValuesList("ASFORM.Examiner", "", False))
            Debug.Write(vals)
            ' Clearing before re-adding stops the earlier values from appearing twice.
            exmnr1.Items.Clear()
            For Each t As String In vals.Split(vbLf)
                exmnr1.Items.Add(t)
            Next
        End If
    End Sub


#End Region
End Class
