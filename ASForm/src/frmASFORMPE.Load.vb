Partial Public Class frmASFORMPE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Radio-button links and lists are set up before loadForm fills them; focus lands last, after
    ''' the study id that loadForm filled in.
    ''' </summary>
    Private Sub frmASFORMPE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AlnoRix.SizePositionRetainer.loadSizePosition(Me)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtdate, shortDateFormat)
        DateTimePickerControlFix.dateTimePickerFix(Me, pregtmperf, shortDateFormat & " hh:mm tt")
        buildRBControls()
        initDropDowns()
        loadForm()
        txtstudyid.Select()
        ' Putting the caret at the end with no selection lets typing continue after the study id
        ' or prefix instead of replacing it.
        txtstudyid.Select(txtstudyid.TextLength, 0)
    End Sub

    Private Sub initDropDowns()
        ' Each list and its F2 handler below use the same lookup name, so the list and the picker
        ' draw from one source.
        fillLookup(ddlExaminer1, "ASFORM.Examiner")
        fillLookup(ddlPregPerfBy, "ASFORM.PregPerfBy")
        fillLookup(ddlPregTestType, "ASFORM.PregTestType")
    End Sub

    Private Sub ddlExaminer1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ddlExaminer1.KeyUp
        ' Only F2 opens the picker; any other key leaves the list as typed.
        If e.KeyCode = Keys.F2 Then pickLookup(ddlExaminer1, "ASFORM.Examiner", "Examiner:")
    End Sub

    Private Sub ddlPregPerfBy_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ddlPregPerfBy.KeyUp
        If e.KeyCode = Keys.F2 Then pickLookup(ddlPregPerfBy, "ASFORM.PregPerfBy", "Performed By:")
    End Sub

    Private Sub ddlPregTestType_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ddlPregTestType.KeyUp
        If e.KeyCode = Keys.F2 Then pickLookup(ddlPregTestType, "ASFORM.PregTestType", "Test Type:")
    End Sub

    Private Sub txtVisitNumber_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtVisitNumber.KeyUp
        ' This runs after every key release, so typing "12a" empties the whole box rather than
        ' removing just the letter.
        Dim num As Integer
        ' Text that is not a whole number is cleared.
        If Not Integer.TryParse(txtVisitNumber.Text, num) Then txtVisitNumber.Text = ""
    End Sub

    ''' <summary>
    ''' Fills the form from the ASFORMPE row for Key (the columns UpdateDoc writes), or sets up a new
    ''' document: the study id prefix and today's date.
    ''' </summary>
    Private Sub loadForm()
        Dim command As New ADODB.Command
        Dim CmdRst As ADODB.Recordset
        ' Visible_id stays empty when no folder is open, and it becomes the fallback for a null
        ' studyid below.
        Dim Visible_id As String = ""

        If Not (g_ManagerApplication Is Nothing) AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
            Visible_id = g_ManagerApplication.AllFolders.Folder.Visible_id
            ' For a new document this value is replaced by studyIDPrefix before the method
            ' returns.
            txtstudyid.Text = Visible_id
        End If

        If NewDoc Then
            defaultDateToToday()
            txtstudyid.Text = studyIDPrefix
            ' New documents return here, so Key is never queried for them.
            Exit Sub
        End If

        command.ActiveConnection = gcn_SO
        ' Key is bound to the ? placeholder as a 24-character input parameter rather than joined
        ' into the SQL text.
        command.Parameters.Append(command.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, Key))
        command.CommandText = "select * from ASFORMPE where DOC_ID=?"
        CmdRst = command.Execute
        ' EOF directly after Execute means no row has this DOC_ID.
        If CmdRst.EOF Then
            MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
            Me.Close()
            CmdRst.Close()
            Exit Sub
        End If

        txtstudyid.Text = StrNull(CmdRst.Fields("studyid").Value, Visible_id)
        ' In a single-line If, every colon-separated statement belongs to Then. A null mdate
        ' therefore leaves the picker unchecked, and Checked is set before Value as in
        ' defaultDateToToday.
        If DateNull(CmdRst.Fields("mdate").Value) <> "" Then mtxtdate.Checked = True : mtxtdate.Value = CmdRst.Fields("mdate").Value
        txtVisitNumber.Text = StrNull(CmdRst.Fields("visitnum").Value, "")
        ddlExaminer1.Text = CmdRst.Fields("exmnr1").Value.ToString.Trim
        ' These controls share their names with the columns UpdateDoc writes.
        loadControls(CmdRst, {rbpepcom, rbpeptarg, rbpepno, rbsknor, rbskna, txtskcom, rbheadnor, rbheadna, txtheadcom, rbmounor, _
            rbmouna, txtmoucom, rbnecnor, rbnecna, txtneccom, rbausnor, rbausna, txtauscom, rbcarnor, rbcarna, _
            txtcarcom, rbabnnor, rbabnna, txtabncom, rbextnor, rbextna, txtextcom, rbanonor, rbanona, txtanocom, _
            rblymnor, rblymna, txtlymcom, txtdisad, rbadvyes, rbadvno, txtadvrep, txtcom, txtHeight, txtTemp, _
            txtWeight, txtPuls, txtRespR, txtBldPsys, txtBldPdia, rbtempF, rbtempC, rbwkg, rbwlb, rbpregy, _
            rbpregn, rbpregna, rbpregrp, rbpregrn, rbpregri})
        ' Only plain text comes back, because UpdateDoc saves RichTextBox1.Text.
        RichTextBox1.Text = CmdRst.Fields("peperf").Value
        ' This follows the mdate pattern, but this picker's format also carries the time.
        If DateNull(CmdRst.Fields("pregtmperf").Value) <> "" Then pregtmperf.Checked = True : pregtmperf.Value = CmdRst.Fields("pregtmperf").Value
        ddlPregTestType.Text = CmdRst.Fields("pregtsttyp").Value.ToString.Trim
        ddlPregPerfBy.Text = CmdRst.Fields("pregperfby").Value.ToString.Trim
        CmdRst.Close()
    End Sub

End Class
