Partial Public Class frmASFORMIVATA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Radio-button links and lists are set up before loadForm fills them; focus lands last, after
    ''' the study id that loadForm filled in.
    ''' </summary>
    Private Sub frmASFORMIVATA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AlnoRix.SizePositionRetainer.loadSizePosition(Me)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtdate, shortDateFormat)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtpregtmperf, shortDateFormat & " hh:mm tt")
        buildRBControls()
        initDropDowns()
        loadForm()
        startOnStudyID()
    End Sub

    Private Sub startOnStudyID()
        txtstudyid.Select()
        txtstudyid.Select(txtstudyid.TextLength, 0)
    End Sub

    Private Sub defaultDateToToday()
        mtxtdate.Checked = True
        mtxtdate.Value = DateTime.Today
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

    Private Sub frmASFORMIVATA_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        Panel1.Height = Me.Height - (Panel1.Top + 40)
        Panel1.Width = Me.Width - 30
    End Sub

    ''' <summary>
    ''' Edits a copy of the annotations and cytology in the lesion editor; on OK the form takes over
    ''' the editor's chart control.
    ''' </summary>
    Private Sub btnLesions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLesions.Click
        Dim frmLI As New frmLesionInput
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
        Forms.Add(FormKey, frmLI)
        Dim returnInfo As String = SOAnnotationChartControl1.getSerializedAnnotations()
        If Not String.IsNullOrEmpty(returnInfo) Then
            frmLI.diagramIndex = _diagramIndex
            frmLI.soannOptions.Diagrams = diagramList.Diagrams
            frmLI.SoAnnotationChartControl1.setSerializedAnnotations(returnInfo, False, False)
            frmLI.SoAnnotationChartControl1.isNewDoc = NewDoc
            frmLI.SoAnnotationChartControl1.isInTreatmentArm = True
        End If
        Dim cytologyFields As SOAnnotationChartControl.SOAnnotationChartControl.CytologyFields = SOAnnotationChartControl1.getCytologyFields()
        If Not cytologyFields Is Nothing Then frmLI.SoAnnotationChartControl1.setCytologyFields(cytologyFields)
        If frmLI.ShowDialog(Me) = DialogResult.OK Then
            frmLI.SoAnnotationChartControl1.getSOAnnotationChartInstance.DeleteAllLockedAndOrangeRedAnnotations()
            SOAnnotationChartControl1 = frmLI.SoAnnotationChartControl1
            _diagramIndex = SOAnnotationChartControl1.getDiagramIndex()
        End If
        frmLI = Nothing
    End Sub

    Private Sub btnManagementPlan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnManagementPlan.Click
        ' The lesion editor opens on its cytology / management plan tab while the flag is set.
        Me.Tag = New FormTag With {.gotoCytology = True}
        btnLesions_Click(sender, e)
        Me.Tag = New FormTag With {.gotoCytology = False}
    End Sub

    ''' <summary>
    ''' Fills the form from the ASFORMIVATA row for Key, or sets up a new document: the study id
    ''' prefix, today's date and the last diagram used.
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
            setDiagramsOnChartControl(getLastDiagramIndex(3, "ASFORMIVATA"))
            defaultDateToToday()
            txtstudyid.Text = studyIDPrefix
            Exit Sub
        End If

        command.ActiveConnection = gcn_SO
        command.Parameters.Append(command.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, Key))
        command.CommandText = "select * from ASFORMIVATA where DOC_ID=?"
        CmdRst = command.Execute
        If CmdRst.EOF Then
            MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
            Me.Close()
            Exit Sub
        End If

        txtstudyid.Text = StrNull(CmdRst.Fields("studyid").Value, Visible_id)
        If DateNull(CmdRst.Fields("mdate").Value) <> "" Then mtxtdate.Checked = True : mtxtdate.Value = CmdRst.Fields("mdate").Value
        txtVisitNumber.Text = StrNull(CmdRst.Fields("visitnum").Value, "")
        rbVisitA.Checked = CmdRst.Fields("visita").Value
        rbVisitB.Checked = CmdRst.Fields("visitb").Value
        rbVisitC.Checked = CmdRst.Fields("visitc").Value
        ddlExaminer1.Text = CmdRst.Fields("exmnr1").Value.ToString.Trim
        rbrtnhsily.Checked = CmdRst.Fields("rbrtnhsily").Value
        rbrtnhsiln.Checked = CmdRst.Fields("rbrtnhsiln").Value
        txtrtnhsil.Text = CmdRst.Fields("txtrtnhsil").Value
        rbrtyhsily.Checked = CmdRst.Fields("rbrtyhsily").Value
        rbrtyhsiln.Checked = CmdRst.Fields("rbrtyhsiln").Value
        rbrhpvvy.Checked = CmdRst.Fields("rbrhpvvy").Value
        rbrhpvvn.Checked = CmdRst.Fields("rbrhpvvn").Value
        rbaspy.Checked = CmdRst.Fields("rbaspy").Value
        rbaspn.Checked = CmdRst.Fields("rbaspn").Value
        rbaspna.Checked = CmdRst.Fields("rbaspna").Value
        chasppord.Checked = CmdRst.Fields("chasppord").Value
        chaspitch.Checked = CmdRst.Fields("chaspitch").Value
        chasplure.Checked = CmdRst.Fields("chasplure").Value
        chasppdras.Checked = CmdRst.Fields("chasppdras").Value
        chaspirrit.Checked = CmdRst.Fields("chaspirrit").Value
        chaspbleed.Checked = CmdRst.Fields("chaspbleed").Value
        chasppdbm.Checked = CmdRst.Fields("chasppdbm").Value
        chaspother.Checked = CmdRst.Fields("chaspother").Value
        txtaspoth.Text = CmdRst.Fields("txtaspoth").Value
        rbdny.Checked = CmdRst.Fields("rbdny").Value
        rbdnn.Checked = CmdRst.Fields("rbdnn").Value
        rbdnna.Checked = CmdRst.Fields("rbdnna").Value
        chdnap.Checked = CmdRst.Fields("chdnap").Value
        chdnwn.Checked = CmdRst.Fields("chdnwn").Value
        chdnthick.Checked = CmdRst.Fields("chdnthick").Value
        chdnfpod.Checked = CmdRst.Fields("chdnfpod").Value
        chdnindur.Checked = CmdRst.Fields("chdnindur").Value
        chdnulcfis.Checked = CmdRst.Fields("chdnulcfis").Value
        chdnsfc.Checked = CmdRst.Fields("chdnsfc").Value
        chdnother.Checked = CmdRst.Fields("chdnother").Value
        chdngran.Checked = CmdRst.Fields("chdngran").Value
        chdnhm.Checked = CmdRst.Fields("chdnhm").Value
        chdnpabn.Checked = CmdRst.Fields("chdnpabn").Value
        txtdnfpod.Text = CmdRst.Fields("txtdnfpod").Value
        txtdnother.Text = CmdRst.Fields("txtdnother").Value
        rbinny.Checked = CmdRst.Fields("rbinny").Value
        rbinnn.Checked = CmdRst.Fields("rbinnn").Value
        rbinndnc.Checked = CmdRst.Fields("rbinndnc").Value
        txtinnoth.Text = CmdRst.Fields("txtinnoth").Value
        rbpregy.Checked = CmdRst.Fields("rbpregy").Value
        rbpregn.Checked = CmdRst.Fields("rbpregn").Value
        rbpregna.Checked = CmdRst.Fields("rbpregna").Value
        rbpregrp.Checked = CmdRst.Fields("rbpregrp").Value
        rbpregrn.Checked = CmdRst.Fields("rbpregrn").Value
        rbpregri.Checked = CmdRst.Fields("rbpregri").Value
        rbhraay.Checked = CmdRst.Fields("rbhraay").Value
        rbhraan.Checked = CmdRst.Fields("rbhraan").Value
        cbhraasw.Checked = CmdRst.Fields("cbhraasw").Value
        cbhraadif.Checked = CmdRst.Fields("cbhraadif").Value
        cbhraaputt.Checked = CmdRst.Fields("cbhraaputt").Value
        cbhraapro.Checked = CmdRst.Fields("cbhraapro").Value
        cbhraahem.Checked = CmdRst.Fields("cbhraahem").Value
        cbhraasto.Checked = CmdRst.Fields("cbhraasto").Value
        cbhraable.Checked = CmdRst.Fields("cbhraable").Value
        cbhraaoth.Checked = CmdRst.Fields("cbhraaoth").Value
        txthraaoth.Text = CmdRst.Fields("txthraaoth").Value
        rbosfy.Checked = CmdRst.Fields("rbosfy").Value
        rbosfn.Checked = CmdRst.Fields("rbosfn").Value
        chosfble.Checked = CmdRst.Fields("chosfble").Value
        rbosfblei.Checked = CmdRst.Fields("rbosfblei").Value
        rbosfblep.Checked = CmdRst.Fields("rbosfblep").Value
        txtosfble.Text = CmdRst.Fields("txtosfble").Value
        cbosfinf.Checked = CmdRst.Fields("cbosfinf").Value
        rbosfinfi.Checked = CmdRst.Fields("rbosfinfi").Value
        rbosfinfp.Checked = CmdRst.Fields("rbosfinfp").Value
        txtosfinf.Text = CmdRst.Fields("txtosfinf").Value
        cbosfhem.Checked = CmdRst.Fields("cbosfhem").Value
        rbosfhemi.Checked = CmdRst.Fields("rbosfhemi").Value
        rbosfhemp.Checked = CmdRst.Fields("rbosfhemp").Value
        txtosfhem.Text = CmdRst.Fields("txtosfhem").Value
        cbosffi.Checked = CmdRst.Fields("cbosffi").Value
        rbosffii.Checked = CmdRst.Fields("rbosffii").Value
        rbosffip.Checked = CmdRst.Fields("rbosffip").Value
        txtosffi.Text = CmdRst.Fields("txtosffi").Value
        cbosffis.Checked = CmdRst.Fields("cbosffis").Value
        rbosffisi.Checked = CmdRst.Fields("rbosffisi").Value
        rbosffisp.Checked = CmdRst.Fields("rbosffisp").Value
        txtosffis.Text = CmdRst.Fields("txtosffis").Value
        cbosfsc.Checked = CmdRst.Fields("cbosfsc").Value
        rbosfsci.Checked = CmdRst.Fields("rbosfsci").Value
        rbosfscp.Checked = CmdRst.Fields("rbosfscp").Value
        txtosfsc.Text = CmdRst.Fields("txtosfsc").Value
        cbosfhsv.Checked = CmdRst.Fields("cbosfhsv").Value
        rbosfhsvi.Checked = CmdRst.Fields("rbosfhsvi").Value
        rbosfhsvp.Checked = CmdRst.Fields("rbosfhsvp").Value
        txtosfhsv.Text = CmdRst.Fields("txtosfhsv").Value
        cbosfexc.Checked = CmdRst.Fields("cbosfexc").Value
        rbosfexci.Checked = CmdRst.Fields("rbosfexci").Value
        rbosfexcp.Checked = CmdRst.Fields("rbosfexcp").Value
        txtosfexc.Text = CmdRst.Fields("txtosfexc").Value
        cboafih.Checked = CmdRst.Fields("cboafih").Value
        cboafihi.Checked = CmdRst.Fields("cboafihi").Value
        cboafihp.Checked = CmdRst.Fields("cboafihp").Value
        txtoafih.Text = CmdRst.Fields("txtoafih").Value
        cbosfoth.Checked = CmdRst.Fields("cbosfoth").Value
        rbosfothi.Checked = CmdRst.Fields("rbosfothi").Value
        rbosfothp.Checked = CmdRst.Fields("rbosfothp").Value
        txtosfoth.Text = CmdRst.Fields("txtosfoth").Value
        rbcssfcy.Checked = CmdRst.Fields("rbcssfcy").Value
        rbcssfcn.Checked = CmdRst.Fields("rbcssfcn").Value
        rbcsbpy.Checked = CmdRst.Fields("rbcsbpy").Value
        rbcsbpn.Checked = CmdRst.Fields("rbcsbpn").Value
        rbcsbpna.Checked = CmdRst.Fields("rbcsbpna").Value
        rbpiy.Checked = CmdRst.Fields("rbpiy").Value
        rbpin.Checked = CmdRst.Fields("rbpin").Value
        txtpiwhy.Text = CmdRst.Fields("txtpiwhy").Value
        rbcondy.Checked = CmdRst.Fields("rbcondy").Value
        rbcondn.Checked = CmdRst.Fields("rbcondn").Value
        rbpaacy.Checked = CmdRst.Fields("rbpaacy").Value
        rbpaacn.Checked = CmdRst.Fields("rbpaacn").Value
        txtpaac.Text = CmdRst.Fields("txtpaac").Value
        rbpaaay.Checked = CmdRst.Fields("rbpaaay").Value
        rbpaaan.Checked = CmdRst.Fields("rbpaaan").Value
        txtpaaa.Text = CmdRst.Fields("txtpaaa").Value
        rbpahay.Checked = CmdRst.Fields("rbpahay").Value
        rbpahan.Checked = CmdRst.Fields("rbpahan").Value
        txtpaha.Text = CmdRst.Fields("txtpaha").Value
        rbpaty.Checked = CmdRst.Fields("rbpaty").Value
        rbpatn.Checked = CmdRst.Fields("rbpatn").Value
        txtpat.Text = CmdRst.Fields("txtpat").Value
        rbpacy.Checked = CmdRst.Fields("rbpacy").Value
        rbpacn.Checked = CmdRst.Fields("rbpacn").Value
        txtpac.Text = CmdRst.Fields("txtpac").Value
        rbpaaby.Checked = CmdRst.Fields("rbpaaby").Value
        rbpaabn.Checked = CmdRst.Fields("rbpaabn").Value
        txtpaab.Text = CmdRst.Fields("txtpaab").Value
        txtpasum.Text = CmdRst.Fields("txtpasum").Value
        If DateNull(CmdRst.Fields("pregtmperf").Value) <> "" Then mtxtpregtmperf.Checked = True : mtxtpregtmperf.Value = CmdRst.Fields("pregtmperf").Value
        ddlPregTestType.Text = CmdRst.Fields("pregtsttyp").Value.ToString.Trim
        ddlPregPerfBy.Text = CmdRst.Fields("pregperfby").Value.ToString.Trim

        ' The diagrams are set before the annotations, which are drawn on the record's diagram.
        setDiagramsOnChartControl(CInt(StrNull(CmdRst.Fields("idiagram").Value, "3")))
        Dim serializedAnnotations As soa2Info = LoadAndFixAnnotationsFromDBToFile(CmdRst, "ASFORMIVATA", Key, "annotation")
        SOAnnotationChartControl1.setSerializedAnnotations(serializedAnnotations.JSONAnnotations, False, False)
        SOAnnotationChartControl1.setCytologyFields(AllAnnotationsDAL.getCytologyFields(Key))
    End Sub

    ''' <summary>
    ''' Saves the form into the ASFORMIVATA row of Key, one UPDATE a column, then the annotations (a
    ''' file beside the document), their summary and the folder's lesion tables. Returns False after
    ''' showing any error; the columns already written stay.
    ''' </summary>
    Public Function UpdateDoc(ByVal rsData As ADODB.RecordsetClass) As Boolean
        Try
            setLastDiagramIndex(SOAnnotationChartControl1.getDiagramIndex(), "ASFORMIVATA")
            ' A disabled field is saved blank.
            RBController.clearDisabledFields(Me.Controls)

            Execute("UPDATE ASFORMIVATA SET changedate=DATE(" & Now.Year & "," & Now.Month & "," & Now.Day & ") WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET changetime=? WHERE doc_id=?", Now.ToString("HH:mm:ss"), Key)
            Execute("UPDATE ASFORMIVATA SET createdttm=DATETIME(" & Now.Year & "," & Now.Month & "," & Now.Day & "," & Now.Hour & "," & Now.Minute & "," & Now.Second & ") WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET studyid = ? WHERE doc_id=?", txtstudyid.Text, Key)
            Execute("UPDATE ASFORMIVATA SET visitnum = " & Val(txtVisitNumber.Text).ToString(Globalization.CultureInfo.InvariantCulture) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET mdate = " & dateLiteral(mtxtdate.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET visita = (." & rbVisitA.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET visitb = (." & rbVisitB.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET visitc = (." & rbVisitC.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET exmnr1 = ? WHERE doc_id=?", ddlExaminer1.Text, Key)
            Execute("UPDATE ASFORMIVATA SET rbrtnhsily = (." & rbrtnhsily.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbrtnhsiln = (." & rbrtnhsiln.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtrtnhsil = ? WHERE doc_id=?", txtrtnhsil.Text, Key)
            Execute("UPDATE ASFORMIVATA SET rbrtyhsily = (." & rbrtyhsily.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbrtyhsiln = (." & rbrtyhsiln.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbrhpvvy = (." & rbrhpvvy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbrhpvvn = (." & rbrhpvvn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbaspy = (." & rbaspy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbaspn = (." & rbaspn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbaspna = (." & rbaspna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chasppord = (." & chasppord.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chaspitch = (." & chaspitch.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chasplure = (." & chasplure.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chasppdras = (." & chasppdras.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chaspirrit = (." & chaspirrit.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chaspbleed = (." & chaspbleed.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chasppdbm = (." & chasppdbm.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chaspother = (." & chaspother.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtaspoth = ? WHERE doc_id=?", txtaspoth.Text, Key)
            Execute("UPDATE ASFORMIVATA SET rbdny = (." & rbdny.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbdnn = (." & rbdnn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbdnna = (." & rbdnna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chdnap = (." & chdnap.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chdnwn = (." & chdnwn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chdnthick = (." & chdnthick.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chdnfpod = (." & chdnfpod.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chdnindur = (." & chdnindur.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chdnulcfis = (." & chdnulcfis.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chdnsfc = (." & chdnsfc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chdnother = (." & chdnother.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chdngran = (." & chdngran.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chdnhm = (." & chdnhm.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chdnpabn = (." & chdnpabn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtdnfpod = ? WHERE doc_id=?", txtdnfpod.Text, Key)
            Execute("UPDATE ASFORMIVATA SET txtdnother = ? WHERE doc_id=?", txtdnother.Text, Key)
            Execute("UPDATE ASFORMIVATA SET rbinny = (." & rbinny.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbinnn = (." & rbinnn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbinndnc = (." & rbinndnc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtinnoth = ? WHERE doc_id=?", txtinnoth.Text, Key)
            Execute("UPDATE ASFORMIVATA SET rbpregy = (." & rbpregy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpregn = (." & rbpregn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpregna = (." & rbpregna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpregrp = (." & rbpregrp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpregrn = (." & rbpregrn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpregri = (." & rbpregri.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbhraay = (." & rbhraay.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbhraan = (." & rbhraan.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET cbhraasw = (." & cbhraasw.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET cbhraadif = (." & cbhraadif.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET cbhraaputt = (." & cbhraaputt.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET cbhraapro = (." & cbhraapro.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET cbhraahem = (." & cbhraahem.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET cbhraasto = (." & cbhraasto.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET cbhraable = (." & cbhraable.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET cbhraaoth = (." & cbhraaoth.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txthraaoth = ? WHERE doc_id=?", txthraaoth.Text, Key)
            Execute("UPDATE ASFORMIVATA SET rbosfy = (." & rbosfy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfn = (." & rbosfn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET chosfble = (." & chosfble.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfblei = (." & rbosfblei.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfblep = (." & rbosfblep.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtosfble = ? WHERE doc_id=?", txtosfble.Text, Key)
            Execute("UPDATE ASFORMIVATA SET cbosfinf = (." & cbosfinf.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfinfi = (." & rbosfinfi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfinfp = (." & rbosfinfp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtosfinf = ? WHERE doc_id=?", txtosfinf.Text, Key)
            Execute("UPDATE ASFORMIVATA SET cbosfhem = (." & cbosfhem.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfhemi = (." & rbosfhemi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfhemp = (." & rbosfhemp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtosfhem = ? WHERE doc_id=?", txtosfhem.Text, Key)
            Execute("UPDATE ASFORMIVATA SET cbosffi = (." & cbosffi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosffii = (." & rbosffii.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosffip = (." & rbosffip.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtosffi = ? WHERE doc_id=?", txtosffi.Text, Key)
            Execute("UPDATE ASFORMIVATA SET cbosffis = (." & cbosffis.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosffisi = (." & rbosffisi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosffisp = (." & rbosffisp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtosffis = ? WHERE doc_id=?", txtosffis.Text, Key)
            Execute("UPDATE ASFORMIVATA SET cbosfsc = (." & cbosfsc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfsci = (." & rbosfsci.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfscp = (." & rbosfscp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtosfsc = ? WHERE doc_id=?", txtosfsc.Text, Key)
            Execute("UPDATE ASFORMIVATA SET cbosfhsv = (." & cbosfhsv.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfhsvi = (." & rbosfhsvi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfhsvp = (." & rbosfhsvp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtosfhsv = ? WHERE doc_id=?", txtosfhsv.Text, Key)
            Execute("UPDATE ASFORMIVATA SET cbosfexc = (." & cbosfexc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfexci = (." & rbosfexci.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfexcp = (." & rbosfexcp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtosfexc = ? WHERE doc_id=?", txtosfexc.Text, Key)
            Execute("UPDATE ASFORMIVATA SET cboafih = (." & cboafih.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET cboafihi = (." & cboafihi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET cboafihp = (." & cboafihp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtoafih = ? WHERE doc_id=?", txtoafih.Text, Key)
            Execute("UPDATE ASFORMIVATA SET cbosfoth = (." & cbosfoth.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfothi = (." & rbosfothi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbosfothp = (." & rbosfothp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtosfoth = ? WHERE doc_id=?", txtosfoth.Text, Key)
            Execute("UPDATE ASFORMIVATA SET rbcssfcy = (." & rbcssfcy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbcssfcn = (." & rbcssfcn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbcsbpy = (." & rbcsbpy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbcsbpn = (." & rbcsbpn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbcsbpna = (." & rbcsbpna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpiy = (." & rbpiy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpin = (." & rbpin.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtpiwhy = ? WHERE doc_id=?", txtpiwhy.Text, Key)
            Execute("UPDATE ASFORMIVATA SET rbcondy = (." & rbcondy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbcondn = (." & rbcondn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpaacy = (." & rbpaacy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpaacn = (." & rbpaacn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtpaac = ? WHERE doc_id=?", txtpaac.Text, Key)
            Execute("UPDATE ASFORMIVATA SET rbpaaay = (." & rbpaaay.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpaaan = (." & rbpaaan.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtpaaa = ? WHERE doc_id=?", txtpaaa.Text, Key)
            Execute("UPDATE ASFORMIVATA SET rbpahay = (." & rbpahay.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpahan = (." & rbpahan.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtpaha = ? WHERE doc_id=?", txtpaha.Text, Key)
            Execute("UPDATE ASFORMIVATA SET rbpaty = (." & rbpaty.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpatn = (." & rbpatn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtpat = ? WHERE doc_id=?", txtpat.Text, Key)
            Execute("UPDATE ASFORMIVATA SET rbpacy = (." & rbpacy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpacn = (." & rbpacn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtpac = ? WHERE doc_id=?", txtpac.Text, Key)
            Execute("UPDATE ASFORMIVATA SET rbpaaby = (." & rbpaaby.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET rbpaabn = (." & rbpaabn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET txtpaab = ? WHERE doc_id=?", txtpaab.Text, Key)
            Execute("UPDATE ASFORMIVATA SET txtpasum = ? WHERE doc_id=?", txtpasum.Text, Key)
            Execute("UPDATE ASFORMIVATA SET pregtmperf = " & dateLiteral(mtxtpregtmperf.Text, True) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET pregtsttyp = ? WHERE doc_id=?", ddlPregTestType.Text, Key)
            Execute("UPDATE ASFORMIVATA SET pregperfby = ? WHERE doc_id=?", ddlPregPerfBy.Text, Key)
            Execute("UPDATE ASFORMIVATA SET idiagram = " & SOAnnotationChartControl1.getDiagramIndex() & " WHERE doc_id=?", Key)

            SaveAnnotationsToFile(rsData, SOAnnotationChartControl1.getSerializedAnnotations(), "ASFORMIVATA", Key, "annotation")
            Execute("UPDATE ASFORMIVATA SET annsummary = ? WHERE doc_id=?", SOAnnotationChartControl1.getClinicalDescriptors(), Key)
            AllAnnotationsDAL.AddDoc(Key, "ASFORMIVATA", SOAnnotationChartControl1, True)
            Dim annotationToSave As SOAnnotationChart.AnnotationList = SOAnnotationChartControl1.getAnnotationList()
            If annotationToSave.BiopsyAnnotations.Count > 0 Or annotationToSave.CalloutAnnotations.Count > 0 Or annotationToSave.MarkerAnnotations.Count > 0 _
                Or annotationToSave.PolylineAnnotations.Count > 0 Or annotationToSave.RectangleAnnotations.Count > 0 Then
                AddNewImage(SOAnnotationChartControl1.getChartImage())
            End If
            Saved = True
        Catch ex As Exception
            MsgBox(ex.StackTrace & vbCrLf & ex.ToString())
            Return False
        End Try
        Return True
    End Function

End Class
