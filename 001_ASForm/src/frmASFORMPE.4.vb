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
        txtstudyid.Select(txtstudyid.TextLength, 0)
    End Sub

    Private Sub initDropDowns()
        fillLookup(ddlExaminer1, "ASFORM.Examiner")
        fillLookup(ddlPregPerfBy, "ASFORM.PregPerfBy")
        fillLookup(ddlPregTestType, "ASFORM.PregTestType")
    End Sub

    Private Sub ddlExaminer1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ddlExaminer1.KeyUp
        If e.KeyCode = Keys.F2 Then pickLookup(ddlExaminer1, "ASFORM.Examiner", "Examiner:")
    End Sub

    Private Sub ddlPregPerfBy_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ddlPregPerfBy.KeyUp
        If e.KeyCode = Keys.F2 Then pickLookup(ddlPregPerfBy, "ASFORM.PregPerfBy", "Performed By:")
    End Sub

    Private Sub ddlPregTestType_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ddlPregTestType.KeyUp
        If e.KeyCode = Keys.F2 Then pickLookup(ddlPregTestType, "ASFORM.PregTestType", "Test Type:")
    End Sub

    Private Sub txtVisitNumber_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtVisitNumber.KeyUp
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
        Dim Visible_id As String = ""

        If Not (g_ManagerApplication Is Nothing) AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
            Visible_id = g_ManagerApplication.AllFolders.Folder.Visible_id
            txtstudyid.Text = Visible_id
        End If

        If NewDoc Then
            defaultDateToToday()
            txtstudyid.Text = studyIDPrefix
            Exit Sub
        End If

        command.ActiveConnection = gcn_SO
        command.Parameters.Append(command.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, Key))
        command.CommandText = "select * from ASFORMPE where DOC_ID=?"
        CmdRst = command.Execute
        If CmdRst.EOF Then
            MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
            Me.Close()
            Exit Sub
        End If

        txtstudyid.Text = StrNull(CmdRst.Fields("studyid").Value, Visible_id)
        If DateNull(CmdRst.Fields("mdate").Value) <> "" Then mtxtdate.Checked = True : mtxtdate.Value = CmdRst.Fields("mdate").Value
        txtVisitNumber.Text = StrNull(CmdRst.Fields("visitnum").Value, "")
        ddlExaminer1.Text = CmdRst.Fields("exmnr1").Value.ToString.Trim
        rbpepcom.Checked = CmdRst.Fields("rbpepcom").Value
        rbpeptarg.Checked = CmdRst.Fields("rbpeptarg").Value
        rbpepno.Checked = CmdRst.Fields("rbpepno").Value
        rbsknor.Checked = CmdRst.Fields("rbsknor").Value
        rbskna.Checked = CmdRst.Fields("rbskna").Value
        txtskcom.Text = CmdRst.Fields("txtskcom").Value
        rbheadnor.Checked = CmdRst.Fields("rbheadnor").Value
        rbheadna.Checked = CmdRst.Fields("rbheadna").Value
        txtheadcom.Text = CmdRst.Fields("txtheadcom").Value
        rbmounor.Checked = CmdRst.Fields("rbmounor").Value
        rbmouna.Checked = CmdRst.Fields("rbmouna").Value
        txtmoucom.Text = CmdRst.Fields("txtmoucom").Value
        rbnecnor.Checked = CmdRst.Fields("rbnecnor").Value
        rbnecna.Checked = CmdRst.Fields("rbnecna").Value
        txtneccom.Text = CmdRst.Fields("txtneccom").Value
        rbausnor.Checked = CmdRst.Fields("rbausnor").Value
        rbausna.Checked = CmdRst.Fields("rbausna").Value
        txtauscom.Text = CmdRst.Fields("txtauscom").Value
        rbcarnor.Checked = CmdRst.Fields("rbcarnor").Value
        rbcarna.Checked = CmdRst.Fields("rbcarna").Value
        txtcarcom.Text = CmdRst.Fields("txtcarcom").Value
        rbabnnor.Checked = CmdRst.Fields("rbabnnor").Value
        rbabnna.Checked = CmdRst.Fields("rbabnna").Value
        txtabncom.Text = CmdRst.Fields("txtabncom").Value
        rbextnor.Checked = CmdRst.Fields("rbextnor").Value
        rbextna.Checked = CmdRst.Fields("rbextna").Value
        txtextcom.Text = CmdRst.Fields("txtextcom").Value
        rbanonor.Checked = CmdRst.Fields("rbanonor").Value
        rbanona.Checked = CmdRst.Fields("rbanona").Value
        txtanocom.Text = CmdRst.Fields("txtanocom").Value
        rblymnor.Checked = CmdRst.Fields("rblymnor").Value
        rblymna.Checked = CmdRst.Fields("rblymna").Value
        txtlymcom.Text = CmdRst.Fields("txtlymcom").Value
        txtdisad.Text = CmdRst.Fields("txtdisad").Value
        rbadvyes.Checked = CmdRst.Fields("rbadvyes").Value
        rbadvno.Checked = CmdRst.Fields("rbadvno").Value
        txtadvrep.Text = CmdRst.Fields("txtadvrep").Value
        txtcom.Text = CmdRst.Fields("txtcom").Value
        txtHeight.Text = CmdRst.Fields("txtheight").Value
        txtTemp.Text = CmdRst.Fields("txttemp").Value
        txtWeight.Text = CmdRst.Fields("txtweight").Value
        txtPuls.Text = CmdRst.Fields("txtpuls").Value
        txtRespR.Text = CmdRst.Fields("txtrespr").Value
        txtBldPsys.Text = CmdRst.Fields("txtbldpsys").Value
        txtBldPdia.Text = CmdRst.Fields("txtbldpdia").Value
        rbtempF.Checked = CmdRst.Fields("rbtempf").Value
        rbtempC.Checked = CmdRst.Fields("rbtempc").Value
        rbwkg.Checked = CmdRst.Fields("rbwkg").Value
        rbwlb.Checked = CmdRst.Fields("rbwlb").Value
        rbpregy.Checked = CmdRst.Fields("rbpregy").Value
        rbpregn.Checked = CmdRst.Fields("rbpregn").Value
        rbpregna.Checked = CmdRst.Fields("rbpregna").Value
        rbpregrp.Checked = CmdRst.Fields("rbpregrp").Value
        rbpregrn.Checked = CmdRst.Fields("rbpregrn").Value
        rbpregri.Checked = CmdRst.Fields("rbpregri").Value
        RichTextBox1.Text = CmdRst.Fields("peperf").Value
        If DateNull(CmdRst.Fields("pregtmperf").Value) <> "" Then pregtmperf.Checked = True : pregtmperf.Value = CmdRst.Fields("pregtmperf").Value
        ddlPregTestType.Text = CmdRst.Fields("pregtsttyp").Value.ToString.Trim
        ddlPregPerfBy.Text = CmdRst.Fields("pregperfby").Value.ToString.Trim
    End Sub

End Class
