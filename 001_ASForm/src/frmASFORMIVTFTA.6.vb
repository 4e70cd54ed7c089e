Imports SOAnnotationChartControl.SOAnnotationChartControl

Partial Public Class frmASFORMIVTFTA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The exam position diagrams, in a fixed order (an index is stored with each record); i is the
    ''' one shown.
    ''' </summary>
    Private Sub setDiagramsOnChartControl(ByVal i As Integer)
        diagramList = New SOANNOptions
        diagramList.Diagrams.Add(New SOANNOptions.Diagram() With {.Title = "Exam Position: Lithotomy", .FileName = "lithotomy.png"})
        diagramList.Diagrams.Add(New SOANNOptions.Diagram() With {.Title = "Exam Position: Posterior or Knee-Chest", .FileName = "posterior-kneechest.png"})
        diagramList.Diagrams.Add(New SOANNOptions.Diagram() With {.Title = "Exam Position: Right Lateral", .FileName = "right-lateral.png"})
        diagramList.Diagrams.Add(New SOANNOptions.Diagram() With {.Title = "Exam Position: Left Lateral", .FileName = "left-lateral.png"})
        SOAnnotationChartControl1.setDiagrams(diagramList, i)
        _diagramIndex = i
    End Sub

    ''' <summary>
    ''' Links each answer to the fields it opens: they are enabled while it is chosen and disabled
    ''' (and saved blank) otherwise.
    ''' </summary>
    Private Sub buildRBControls()
        Dim rb As RBController

        rb = New RBController(New List(Of RadioButton) From {rbrtnhsily}, New List(Of RadioButton) From {rbrtnhsiln})
        rb.AddControl(txtrtnhsil)

        ' Anal symptoms: Yes opens the symptoms, No and N/A close them with the Other text.
        rb = New RBController(New List(Of RadioButton) From {rbaspy}, New List(Of RadioButton) From {rbaspn, rbaspna})
        rb.AddControlsFromGroupBox(GroupBox7, False, True, False, True, True, True, False, True)
        rb = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbaspn, rbaspna})
        rb.AddControl(txtaspoth)
        rb = New RBController(New List(Of CheckBox) From {chaspother}, New List(Of CheckBox))
        rb.AddControl(txtaspoth)

        ' DARE: No opens the findings, Yes and N/A close them with their texts.
        rb = New RBController(New List(Of RadioButton) From {rbdnn}, New List(Of RadioButton) From {rbdny, rbdnna})
        rb.AddControlsFromGroupBox(GroupBox9, False, True, False, True, True, True, False, True)
        rb = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbdny, rbdnna})
        rb.AddControlsFromGroupBox(GroupBox9, True, True, False, True, True, True, False, True)
        rb = New RBController(New List(Of CheckBox) From {chdnother}, New List(Of CheckBox))
        rb.AddControl(txtdnother)
        rb = New RBController(New List(Of CheckBox) From {chdnfpod}, New List(Of CheckBox))
        rb.AddControl(txtdnfpod)

        ' HRA adequate: No opens the reasons, Yes closes them with the Other text.
        rb = New RBController(New List(Of RadioButton) From {rbhraan}, New List(Of RadioButton) From {rbhraay})
        rb.AddControlsFromGroupBox(GroupBox16, False, True, False, True, True, True, False, True)
        rb = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbhraay})
        rb.AddControlsFromGroupBox(GroupBox16, True, True, False, True, True, True, False, True)
        rb = New RBController(New List(Of CheckBox) From {cbhraaoth}, New List(Of CheckBox))
        rb.AddControl(txthraaoth)

        ' Other findings: Yes opens them, and each finding its site, tissue reaction and description.
        rb = New RBController(New List(Of RadioButton) From {rbosfy}, New List(Of RadioButton) From {rbosfn})
        rb.AddControlsFromGroupBox(GroupBox18, True, True, True, True, True, True, False, True)
        For Each finding As CheckBox In {cbosfer, cbosfbl, cbosfin, cbosfinf, cbosfh, cbosffi, cbosffist, cbosfsc, cbosfhs, cbosfex, cbosften, cbosful, cbosfot}
            rb = New RBController(New List(Of CheckBox) From {finding}, New List(Of CheckBox))
            rb.AddControlsFromGroupBox(finding.Parent, True, False, True, True, False, False, False, False)
        Next

        rb = New RBController(New List(Of RadioButton) From {rbpin}, New List(Of RadioButton) From {rbpiy})
        rb.AddControl(txtpiwhy)

        rb = New RBController(New List(Of RadioButton) From {rbttsdmoy}, New List(Of RadioButton) From {rbttsdmon})
        rb.AddControl(txtttsdmoy)

        rb = New RBController(New List(Of RadioButton) From {rbpregy}, New List(Of RadioButton))
        rb.AddControlsFromGroupBox(GroupBox5, True, True, True, True, True, True, True, True)
    End Sub

    Private Sub ddlPregPerfBy_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ddlPregPerfBy.KeyUp
        If e.KeyCode = Keys.F2 Then pickLookup(ddlPregPerfBy, "ASFORM.PregPerfBy", "Performed By:")
    End Sub

    Private Sub ddlPregTestType_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ddlPregTestType.KeyUp
        If e.KeyCode = Keys.F2 Then pickLookup(ddlPregTestType, "ASFORM.PregTestType", "Test Type:")
    End Sub

    ''' <summary>
    ''' The form closes only once the save succeeds; after a failure it stays open with its entries.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKTop.Click
        If NewDoc Then
            If Not AddDoc() Then Exit Sub
        Else
            If Not UpdateDoc() Then Exit Sub
        End If
        Saved = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelTop.Click
        Cancel = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the form from the ASFORMIVTFTA row for Key, or sets up a new document: the study id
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
            setDiagramsOnChartControl(getLastDiagramIndex(3, "ASFORMIVTFTA"))
            defaultDateToToday()
            txtstudyid.Text = studyIDPrefix
            Exit Sub
        End If

        command.ActiveConnection = gcn_SO
        command.Parameters.Append(command.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, Key))
        command.CommandText = "select * from ASFORMIVTFTA where DOC_ID=?"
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
        exmnr1.Text = CmdRst.Fields("exmnr1").Value.ToString.Trim
        rbwttc8.Checked = CmdRst.Fields("rbwttc8").Value
        rbwttc16.Checked = CmdRst.Fields("rbwttc16").Value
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
        rbhrapy.Checked = CmdRst.Fields("rbhrapy").Value
        rbhrapn.Checked = CmdRst.Fields("rbhrapn").Value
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
        cbosfer.Checked = CmdRst.Fields("cbosfer").Value
        cbosferi.Checked = CmdRst.Fields("cbosferi").Value
        cbosferp.Checked = CmdRst.Fields("cbosferp").Value
        cbosfery.Checked = CmdRst.Fields("cbosfery").Value
        cbosfern.Checked = CmdRst.Fields("cbosfern").Value
        txtosfer.Text = CmdRst.Fields("txtosfer").Value
        cbosfbl.Checked = CmdRst.Fields("cbosfbl").Value
        cbosfbli.Checked = CmdRst.Fields("cbosfbli").Value
        cbosfblp.Checked = CmdRst.Fields("cbosfblp").Value
        cbosfbly.Checked = CmdRst.Fields("cbosfbly").Value
        cbosfbln.Checked = CmdRst.Fields("cbosfbln").Value
        txtosfbl.Text = CmdRst.Fields("txtosfbl").Value
        cbosfin.Checked = CmdRst.Fields("cbosfin").Value
        cbosfini.Checked = CmdRst.Fields("cbosfini").Value
        cbosfinp.Checked = CmdRst.Fields("cbosfinp").Value
        cbosfiny.Checked = CmdRst.Fields("cbosfiny").Value
        cbosfinn.Checked = CmdRst.Fields("cbosfinn").Value
        txtosfin.Text = CmdRst.Fields("txtosfin").Value
        cbosfinf.Checked = CmdRst.Fields("cbosfinf").Value
        cbosfinfi.Checked = CmdRst.Fields("cbosfinfi").Value
        cbosfinfp.Checked = CmdRst.Fields("cbosfinfp").Value
        cbosfinfy.Checked = CmdRst.Fields("cbosfinfy").Value
        cbosfinfn.Checked = CmdRst.Fields("cbosfinfn").Value
        txtosfinf.Text = CmdRst.Fields("txtosfinf").Value
        cbosfh.Checked = CmdRst.Fields("cbosfh").Value
        cbosfhi.Checked = CmdRst.Fields("cbosfhi").Value
        cbosfhp.Checked = CmdRst.Fields("cbosfhp").Value
        cbosfhy.Checked = CmdRst.Fields("cbosfhy").Value
        cbosfhn.Checked = CmdRst.Fields("cbosfhn").Value
        txtosfh.Text = CmdRst.Fields("txtosfh").Value
        cbosffi.Checked = CmdRst.Fields("cbosffi").Value
        cbosffii.Checked = CmdRst.Fields("cbosffii").Value
        cbosffip.Checked = CmdRst.Fields("cbosffip").Value
        cbosffiy.Checked = CmdRst.Fields("cbosffiy").Value
        cbosffin.Checked = CmdRst.Fields("cbosffin").Value
        txtosffi.Text = CmdRst.Fields("txtosffi").Value
        cbosffist.Checked = CmdRst.Fields("cbosffist").Value
        cbosffisti.Checked = CmdRst.Fields("cbosffisti").Value
        cbosffistp.Checked = CmdRst.Fields("cbosffistp").Value
        cbosffisty.Checked = CmdRst.Fields("cbosffisty").Value
        cbosffistn.Checked = CmdRst.Fields("cbosffistn").Value
        txtosffist.Text = CmdRst.Fields("txtosffist").Value
        cbosfsc.Checked = CmdRst.Fields("cbosfsc").Value
        cbosfsci.Checked = CmdRst.Fields("cbosfsci").Value
        cbosfscp.Checked = CmdRst.Fields("cbosfscp").Value
        cbosfscy.Checked = CmdRst.Fields("cbosfscy").Value
        cbosfscn.Checked = CmdRst.Fields("cbosfscn").Value
        txtosfsc.Text = CmdRst.Fields("txtosfsc").Value
        cbosfhs.Checked = CmdRst.Fields("cbosfhs").Value
        cbosfhsi.Checked = CmdRst.Fields("cbosfhsi").Value
        cbosfhsp.Checked = CmdRst.Fields("cbosfhsp").Value
        cbosfhsy.Checked = CmdRst.Fields("cbosfhsy").Value
        cbosfhsn.Checked = CmdRst.Fields("cbosfhsn").Value
        txtosfhs.Text = CmdRst.Fields("txtosfhs").Value
        cbosfex.Checked = CmdRst.Fields("cbosfex").Value
        cbosfexi.Checked = CmdRst.Fields("cbosfexi").Value
        cbosfexp.Checked = CmdRst.Fields("cbosfexp").Value
        cbosfexy.Checked = CmdRst.Fields("cbosfexy").Value
        cbosfexn.Checked = CmdRst.Fields("cbosfexn").Value
        txtosfex.Text = CmdRst.Fields("txtosfex").Value
        cbosften.Checked = CmdRst.Fields("cbosften").Value
        cbosfteni.Checked = CmdRst.Fields("cbosfteni").Value
        cbosftenp.Checked = CmdRst.Fields("cbosftenp").Value
        cbosfteny.Checked = CmdRst.Fields("cbosfteny").Value
        cbosftenn.Checked = CmdRst.Fields("cbosftenn").Value
        txtosften.Text = CmdRst.Fields("txtosften").Value
        cbosful.Checked = CmdRst.Fields("cbosful").Value
        cbosfuli.Checked = CmdRst.Fields("cbosfuli").Value
        cbosfulp.Checked = CmdRst.Fields("cbosfulp").Value
        cbosfuly.Checked = CmdRst.Fields("cbosfuly").Value
        cbosfuln.Checked = CmdRst.Fields("cbosfuln").Value
        txtosful.Text = CmdRst.Fields("txtosful").Value
        cbosfot.Checked = CmdRst.Fields("cbosfot").Value
        cbosfoti.Checked = CmdRst.Fields("cbosfoti").Value
        cbosfotp.Checked = CmdRst.Fields("cbosfotp").Value
        cbosfoty.Checked = CmdRst.Fields("cbosfoty").Value
        cbosfotn.Checked = CmdRst.Fields("cbosfotn").Value
        txtosfot.Text = CmdRst.Fields("txtosfot").Value
        rbcsscy.Checked = CmdRst.Fields("rbcsscy").Value
        rbcsscn.Checked = CmdRst.Fields("rbcsscn").Value
        rbcsbpy.Checked = CmdRst.Fields("rbcsbpy").Value
        rbcsbpn.Checked = CmdRst.Fields("rbcsbpn").Value
        rbcsbpna.Checked = CmdRst.Fields("rbcsbpna").Value
        rbcsshsily.Checked = CmdRst.Fields("rbcsshsily").Value
        rbcsshsiln.Checked = CmdRst.Fields("rbcsshsiln").Value
        rbcsnhsily.Checked = CmdRst.Fields("rbcsnhsily").Value
        rbcsnhsiln.Checked = CmdRst.Fields("rbcsnhsiln").Value
        rbcssty.Checked = CmdRst.Fields("rbcssty").Value
        rbcsstn.Checked = CmdRst.Fields("rbcsstn").Value
        rbpiy.Checked = CmdRst.Fields("rbpiy").Value
        rbpin.Checked = CmdRst.Fields("rbpin").Value
        txtpiwhy.Text = CmdRst.Fields("txtpiwhy").Value
        rbcondy.Checked = CmdRst.Fields("rbcondy").Value
        rbcondn.Checked = CmdRst.Fields("rbcondn").Value
        rbtts5fu.Checked = CmdRst.Fields("rbtts5fu").Value
        rbttsim5.Checked = CmdRst.Fields("rbttsim5").Value
        rbttsds8ws.Checked = CmdRst.Fields("rbttsds8ws").Value
        rbttsds8wr.Checked = CmdRst.Fields("rbttsds8wr").Value
        rbttsds8wm.Checked = CmdRst.Fields("rbttsds8wm").Value
        If DateNull(CmdRst.Fields("mtxtttssd8").Value) <> "" Then mtxtttssd8w.Checked = True : mtxtttssd8w.Value = CmdRst.Fields("mtxtttssd8").Value
        If DateNull(CmdRst.Fields("mtxtttsed8").Value) <> "" Then mtxtttsed8w.Checked = True : mtxtttsed8w.Value = CmdRst.Fields("mtxtttsed8").Value
        rbttsdmoy.Checked = CmdRst.Fields("rbttsdmoy").Value
        rbttsdmon.Checked = CmdRst.Fields("rbttsdmon").Value
        txtttsdmoy.Text = CmdRst.Fields("txtttsdmoy").Value
        rbttscaiy.Checked = CmdRst.Fields("rbttscaiy").Value
        rbttscain.Checked = CmdRst.Fields("rbttscain").Value
        rbttscapy.Checked = CmdRst.Fields("rbttscapy").Value
        rbttscapn.Checked = CmdRst.Fields("rbttscapn").Value
        rbttspbmty.Checked = CmdRst.Fields("rbttspbmty").Value
        rbttspbmtn.Checked = CmdRst.Fields("rbttspbmtn").Value
        rbttspumay.Checked = CmdRst.Fields("rbttspumay").Value
        rbttspuman.Checked = CmdRst.Fields("rbttspuman").Value
        rbttslrttr.Checked = CmdRst.Fields("rbttslrttr").Value
        rbttslrtti.Checked = CmdRst.Fields("rbttslrtti").Value
        rbttslrttn.Checked = CmdRst.Fields("rbttslrttn").Value
        rbttslrttw.Checked = CmdRst.Fields("rbttslrttw").Value
        rbttsasyd.Checked = CmdRst.Fields("rbttsasyd").Value
        rbttsasyp.Checked = CmdRst.Fields("rbttsasyp").Value
        rbttsasn16.Checked = CmdRst.Fields("rbttsasn16").Value
        rbttsasnn.Checked = CmdRst.Fields("rbttsasnn").Value
        rbttsad5fu.Checked = CmdRst.Fields("rbttsad5fu").Value
        rbttsadim5.Checked = CmdRst.Fields("rbttsadim5").Value
        If DateNull(CmdRst.Fields("mtxtttsasd").Value) <> "" Then mtxtttsasd.Checked = True : mtxtttsasd.Value = CmdRst.Fields("mtxtttsasd").Value
        rbttsaci.Checked = CmdRst.Fields("rbttsaci").Value
        rbttsacp.Checked = CmdRst.Fields("rbttsacp").Value
        rbttsacip.Checked = CmdRst.Fields("rbttsacip").Value
        rbttsdss.Checked = CmdRst.Fields("rbttsdss").Value
        rbttsdsr.Checked = CmdRst.Fields("rbttsdsr").Value
        rbttsdsm.Checked = CmdRst.Fields("rbttsdsm").Value
        If DateNull(CmdRst.Fields("pregtmperf").Value) <> "" Then mtxtpregtmperf.Checked = True : mtxtpregtmperf.Value = CmdRst.Fields("pregtmperf").Value
        ddlPregTestType.Text = CmdRst.Fields("pregtsttyp").Value.ToString.Trim
        ddlPregPerfBy.Text = CmdRst.Fields("pregperfby").Value.ToString.Trim

        ' The diagrams are set before the annotations, which are drawn on the record's diagram.
        setDiagramsOnChartControl(CInt(StrNull(CmdRst.Fields("idiagram").Value, "3")))
        Dim serializedAnnotations As soa2Info = LoadAndFixAnnotationsFromDBToFile(CmdRst, "ASFORMIVTFTA", Key, "annotation")
        SOAnnotationChartControl1.setSerializedAnnotations(serializedAnnotations.JSONAnnotations, False, False)
        SOAnnotationChartControl1.setCytologyFields(AllAnnotationsDAL.getCytologyFields(Key))
    End Sub

    ''' <summary>
    ''' A new document: the host's document in the open folder and its keyed row, then the save.
    ''' Returns False when no folder is open, or after showing a database error.
    ''' </summary>
    Public Function AddDoc() As Boolean
        Dim rsSO As New ADODB.RecordsetClass
        If g_ManagerApplication Is Nothing OrElse Not g_ManagerApplication.AllFolders.Folder.IsOpen Then Return False
        Dim newDoc = g_ManagerApplication.AllFolders.Folder.documents.Add(Key, "ASFORMIVTFTA", "", "Interim Visit Topical Follow-Up - Treatment Arm")
        If Not newDoc Is Nothing Then
            newDoc.flush()
            Try
                gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                rsSO.Open("ASFORMIVTFTA", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
                rsSO.AddNew()
                rsSO.Fields("FLD_ID").Value = newDoc.fld_id
                rsSO.Fields("DOC_ID").Value = Key
                rsSO.Update()
                Return UpdateDoc(rsSO)
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>Saves into the existing row of Key.</summary>
    Public Function UpdateDoc() As Boolean
        Dim rsSO As New ADODB.RecordsetClass
        Dim cmd As New ADODB.CommandClass
        Try
            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            cmd.ActiveConnection = gcn_SO
            cmd.Parameters.Append(cmd.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, Key))
            cmd.CommandText = "select * from ASFORMIVTFTA where DOC_ID=?"
            rsSO.Open(cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rsSO.EOF Then Return UpdateDoc(rsSO)
            MsgBox("Cannot update")
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Saves the form into the ASFORMIVTFTA row of Key, one UPDATE a column, then the annotations (a
    ''' file beside the document), their summary and the folder's lesion tables. Returns False after
    ''' showing any error; the columns already written stay.
    ''' </summary>
    Public Function UpdateDoc(ByVal rsData As ADODB.RecordsetClass) As Boolean
        Try
            setLastDiagramIndex(SOAnnotationChartControl1.getDiagramIndex(), "ASFORMIVTFTA")
            ' A disabled field is saved blank.
            RBController.clearDisabledFields(Me.Controls)

            Execute("UPDATE ASFORMIVTFTA SET changedate=DATE(" & Now.Year & "," & Now.Month & "," & Now.Day & ") WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET changetime=? WHERE doc_id=?", Now.ToString("HH:mm:ss"), Key)
            Execute("UPDATE ASFORMIVTFTA SET createdttm=DATETIME(" & Now.Year & "," & Now.Month & "," & Now.Day & "," & Now.Hour & "," & Now.Minute & "," & Now.Second & ") WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET studyid = ? WHERE doc_id=?", txtstudyid.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET visitnum = " & Val(txtVisitNumber.Text).ToString(Globalization.CultureInfo.InvariantCulture) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET mdate = " & dateLiteral(mtxtdate.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET visita = (." & rbVisitA.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET visitb = (." & rbVisitB.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET visitc = (." & rbVisitC.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET exmnr1 = ? WHERE doc_id=?", exmnr1.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET rbwttc8 = (." & rbwttc8.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbwttc16 = (." & rbwttc16.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbrtnhsily = (." & rbrtnhsily.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbrtnhsiln = (." & rbrtnhsiln.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtrtnhsil = ? WHERE doc_id=?", txtrtnhsil.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET rbrtyhsily = (." & rbrtyhsily.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbrtyhsiln = (." & rbrtyhsiln.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbrhpvvy = (." & rbrhpvvy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbrhpvvn = (." & rbrhpvvn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbaspy = (." & rbaspy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbaspn = (." & rbaspn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbaspna = (." & rbaspna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chasppord = (." & chasppord.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chaspitch = (." & chaspitch.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chasplure = (." & chasplure.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chasppdras = (." & chasppdras.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chaspirrit = (." & chaspirrit.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chaspbleed = (." & chaspbleed.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chasppdbm = (." & chasppdbm.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chaspother = (." & chaspother.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtaspoth = ? WHERE doc_id=?", txtaspoth.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET rbdny = (." & rbdny.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbdnn = (." & rbdnn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbdnna = (." & rbdnna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chdnap = (." & chdnap.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chdnwn = (." & chdnwn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chdnthick = (." & chdnthick.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chdnfpod = (." & chdnfpod.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chdnindur = (." & chdnindur.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chdnulcfis = (." & chdnulcfis.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chdnsfc = (." & chdnsfc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chdnother = (." & chdnother.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chdngran = (." & chdngran.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chdnhm = (." & chdnhm.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET chdnpabn = (." & chdnpabn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtdnfpod = ? WHERE doc_id=?", txtdnfpod.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET txtdnother = ? WHERE doc_id=?", txtdnother.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET rbinny = (." & rbinny.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbinnn = (." & rbinnn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbinndnc = (." & rbinndnc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtinnoth = ? WHERE doc_id=?", txtinnoth.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET rbpregy = (." & rbpregy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbpregn = (." & rbpregn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbpregna = (." & rbpregna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbpregrp = (." & rbpregrp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbpregrn = (." & rbpregrn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbpregri = (." & rbpregri.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbhrapy = (." & rbhrapy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbhrapn = (." & rbhrapn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbhraay = (." & rbhraay.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbhraan = (." & rbhraan.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbhraasw = (." & cbhraasw.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbhraadif = (." & cbhraadif.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbhraaputt = (." & cbhraaputt.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbhraapro = (." & cbhraapro.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbhraahem = (." & cbhraahem.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbhraasto = (." & cbhraasto.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbhraable = (." & cbhraable.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbhraaoth = (." & cbhraaoth.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txthraaoth = ? WHERE doc_id=?", txthraaoth.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET rbosfy = (." & rbosfy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbosfn = (." & rbosfn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfer = (." & cbosfer.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosferi = (." & cbosferi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosferp = (." & cbosferp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfery = (." & cbosfery.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfern = (." & cbosfern.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtosfer = ? WHERE doc_id=?", txtosfer.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfbl = (." & cbosfbl.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfbli = (." & cbosfbli.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfblp = (." & cbosfblp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfbly = (." & cbosfbly.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfbln = (." & cbosfbln.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtosfbl = ? WHERE doc_id=?", txtosfbl.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfin = (." & cbosfin.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfini = (." & cbosfini.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfinp = (." & cbosfinp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfiny = (." & cbosfiny.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfinn = (." & cbosfinn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtosfin = ? WHERE doc_id=?", txtosfin.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfinf = (." & cbosfinf.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfinfi = (." & cbosfinfi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfinfp = (." & cbosfinfp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfinfy = (." & cbosfinfy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfinfn = (." & cbosfinfn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtosfinf = ? WHERE doc_id=?", txtosfinf.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfh = (." & cbosfh.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfhi = (." & cbosfhi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfhp = (." & cbosfhp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfhy = (." & cbosfhy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfhn = (." & cbosfhn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtosfh = ? WHERE doc_id=?", txtosfh.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosffi = (." & cbosffi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosffii = (." & cbosffii.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosffip = (." & cbosffip.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosffiy = (." & cbosffiy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosffin = (." & cbosffin.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtosffi = ? WHERE doc_id=?", txtosffi.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosffist = (." & cbosffist.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosffisti = (." & cbosffisti.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosffistp = (." & cbosffistp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosffisty = (." & cbosffisty.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosffistn = (." & cbosffistn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtosffist = ? WHERE doc_id=?", txtosffist.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfsc = (." & cbosfsc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfsci = (." & cbosfsci.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfscp = (." & cbosfscp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfscy = (." & cbosfscy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfscn = (." & cbosfscn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtosfsc = ? WHERE doc_id=?", txtosfsc.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfhs = (." & cbosfhs.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfhsi = (." & cbosfhsi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfhsp = (." & cbosfhsp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfhsy = (." & cbosfhsy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfhsn = (." & cbosfhsn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtosfhs = ? WHERE doc_id=?", txtosfhs.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfex = (." & cbosfex.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfexi = (." & cbosfexi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfexp = (." & cbosfexp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfexy = (." & cbosfexy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfexn = (." & cbosfexn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtosfex = ? WHERE doc_id=?", txtosfex.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosften = (." & cbosften.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfteni = (." & cbosfteni.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosftenp = (." & cbosftenp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfteny = (." & cbosfteny.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosftenn = (." & cbosftenn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtosften = ? WHERE doc_id=?", txtosften.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosful = (." & cbosful.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfuli = (." & cbosfuli.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfulp = (." & cbosfulp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfuly = (." & cbosfuly.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfuln = (." & cbosfuln.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtosful = ? WHERE doc_id=?", txtosful.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfot = (." & cbosfot.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfoti = (." & cbosfoti.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfotp = (." & cbosfotp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfoty = (." & cbosfoty.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET cbosfotn = (." & cbosfotn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtosfot = ? WHERE doc_id=?", txtosfot.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET rbcsscy = (." & rbcsscy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbcsscn = (." & rbcsscn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbcsbpy = (." & rbcsbpy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbcsbpn = (." & rbcsbpn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbcsbpna = (." & rbcsbpna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbcsshsily = (." & rbcsshsily.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbcsshsiln = (." & rbcsshsiln.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbcsnhsily = (." & rbcsnhsily.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbcsnhsiln = (." & rbcsnhsiln.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbcssty = (." & rbcssty.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbcsstn = (." & rbcsstn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbpiy = (." & rbpiy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbpin = (." & rbpin.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtpiwhy = ? WHERE doc_id=?", txtpiwhy.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET rbcondy = (." & rbcondy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbcondn = (." & rbcondn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbtts5fu = (." & rbtts5fu.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsim5 = (." & rbttsim5.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsds8ws = (." & rbttsds8ws.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsds8wr = (." & rbttsds8wr.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsds8wm = (." & rbttsds8wm.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET mtxtttssd8 = " & dateLiteral(mtxtttssd8w.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET mtxtttsed8 = " & dateLiteral(mtxtttsed8w.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsdmoy = (." & rbttsdmoy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsdmon = (." & rbttsdmon.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET txtttsdmoy = ? WHERE doc_id=?", txtttsdmoy.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttscaiy = (." & rbttscaiy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttscain = (." & rbttscain.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttscapy = (." & rbttscapy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttscapn = (." & rbttscapn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttspbmty = (." & rbttspbmty.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttspbmtn = (." & rbttspbmtn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttspumay = (." & rbttspumay.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttspuman = (." & rbttspuman.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttslrttr = (." & rbttslrttr.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttslrtti = (." & rbttslrtti.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttslrttn = (." & rbttslrttn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttslrttw = (." & rbttslrttw.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsasyd = (." & rbttsasyd.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsasyp = (." & rbttsasyp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsasn16 = (." & rbttsasn16.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsasnn = (." & rbttsasnn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsad5fu = (." & rbttsad5fu.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsadim5 = (." & rbttsadim5.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET mtxtttsasd = " & dateLiteral(mtxtttsasd.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsaci = (." & rbttsaci.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsacp = (." & rbttsacp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsacip = (." & rbttsacip.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsdss = (." & rbttsdss.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsdsr = (." & rbttsdsr.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET rbttsdsm = (." & rbttsdsm.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET pregtmperf = " & dateLiteral(mtxtpregtmperf.Text, True) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET pregtsttyp = ? WHERE doc_id=?", ddlPregTestType.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET pregperfby = ? WHERE doc_id=?", ddlPregPerfBy.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET idiagram = " & SOAnnotationChartControl1.getDiagramIndex() & " WHERE doc_id=?", Key)

            SaveAnnotationsToFile(rsData, SOAnnotationChartControl1.getSerializedAnnotations(), "ASFORMIVTFTA", Key, "annotation")
            Execute("UPDATE ASFORMIVTFTA SET annsummary = ? WHERE doc_id=?", SOAnnotationChartControl1.getClinicalDescriptors(), Key)
            AllAnnotationsDAL.AddDoc(Key, "ASFORMIVTFTA", SOAnnotationChartControl1, True)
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
