Imports SOAnnotationChartControl.SOAnnotationChartControl

Partial Public Class frmASFORMIVTFTA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The exam position diagrams, in a fixed order (an index is stored with each record); i is the
    ''' one shown.
    ''' </summary>
    Private Sub setDiagramsOnChartControl(ByVal i As Integer)
        ' A new SOANNOptions replaces the previous list on every call, so the list
        ' btnLesions_Click hands to the lesion dialog is always the one built here. The Add order
        ' fixes each diagram's index: 0 is lithotomy, 1 posterior or knee-chest, 2 right lateral
        ' and 3 left lateral.
        diagramList = New SOANNOptions
        diagramList.Diagrams.Add(New SOANNOptions.Diagram() With {.Title = "Exam Position: Lithotomy", .FileName = "lithotomy.png"})
        diagramList.Diagrams.Add(New SOANNOptions.Diagram() With {.Title = "Exam Position: Posterior or Knee-Chest", .FileName = "posterior-kneechest.png"})
        diagramList.Diagrams.Add(New SOANNOptions.Diagram() With {.Title = "Exam Position: Right Lateral", .FileName = "right-lateral.png"})
        diagramList.Diagrams.Add(New SOANNOptions.Diagram() With {.Title = "Exam Position: Left Lateral", .FileName = "left-lateral.png"})
        SOAnnotationChartControl1.setDiagrams(diagramList, i)
        ' _diagramIndex keeps the chosen index so btnLesions_Click can pass it to the lesion
        ' dialog; it is set again there after an OK.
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
        ' With an empty first list, this controller has no answer that opens its control. It only
        ' ties txtaspoth to the closing answers No and N/A, while the next controller opens the
        ' same text box from the Other checkbox.
        rb = New RBController(New List(Of RadioButton), New List(Of RadioButton) From {rbaspn, rbaspna})
        rb.AddControl(txtaspoth)
        rb = New RBController(New List(Of CheckBox) From {chaspother}, New List(Of CheckBox))
        rb.AddControl(txtaspoth)

        ' DARE: No opens the findings, Yes and N/A close them with their texts.
        rb = New RBController(New List(Of RadioButton) From {rbdnn}, New List(Of RadioButton) From {rbdny, rbdnna})
        rb.AddControlsFromGroupBox(GroupBox9, False, True, False, True, True, True, False, True)
        ' This second pass over GroupBox9 has no opening answer and differs from the first pass
        ' only in its first flag. So Yes and N/A act on a different set of the group's controls
        ' than No does.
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
        ' The thirteen finding checkboxes each get their own controller over the controls of the
        ' checkbox's parent container. A finding's sub-fields must therefore sit in the same
        ' container as its checkbox.
        For Each finding As CheckBox In {cbosfer, cbosfbl, cbosfin, cbosfinf, cbosfh, cbosffi, cbosffist, cbosfsc, cbosfhs, cbosfex, cbosften, cbosful, cbosfot}
            rb = New RBController(New List(Of CheckBox) From {finding}, New List(Of CheckBox))
            rb.AddControlsFromGroupBox(finding.Parent, True, False, True, True, False, False, False, False)
        Next

        rb = New RBController(New List(Of RadioButton) From {rbpin}, New List(Of RadioButton) From {rbpiy})
        rb.AddControl(txtpiwhy)

        rb = New RBController(New List(Of RadioButton) From {rbttsdmoy}, New List(Of RadioButton) From {rbttsdmon})
        rb.AddControl(txtttsdmoy)

        ' No closing answer is listed here, so rbpregy alone drives GroupBox5.
        rb = New RBController(New List(Of RadioButton) From {rbpregy}, New List(Of RadioButton))
        rb.AddControlsFromGroupBox(GroupBox5, True, True, True, True, True, True, True, True)
    End Sub

    Private Sub ddlPregPerfBy_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ddlPregPerfBy.KeyUp
        ' Only F2 opens the lookup; every other key is left to normal typing in the combo.
        If e.KeyCode = Keys.F2 Then pickLookup(ddlPregPerfBy, "ASFORM.PregPerfBy", "Performed By:")
    End Sub

    Private Sub ddlPregTestType_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ddlPregTestType.KeyUp
        If e.KeyCode = Keys.F2 Then pickLookup(ddlPregTestType, "ASFORM.PregTestType", "Test Type:")
    End Sub

    ''' <summary>
    ''' The form closes only once the save succeeds; after a failure it stays open with its entries.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKTop.Click
        ' NewDoc picks the path. AddDoc inserts the keyed row first and then saves through
        ' UpdateDoc(rsSO), while UpdateDoc() looks up the existing row by Key.
        If NewDoc Then
            If Not AddDoc() Then Exit Sub
        Else
            If Not UpdateDoc() Then Exit Sub
        End If
        Saved = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelTop.Click
        ' Nothing is written on this path; the form closes with only the Cancel flag set.
        Cancel = True
        Me.Close()
    End Sub

    ''' <summary>The controls saved in the columns of their names (see loadControls and saveControls).</summary>
    Private Function dataControls() As Control()
        ' This array drives both loadControls and saveControls, so a control left out is neither
        ' loaded nor saved. The study id, visit fields, date pickers and pregnancy combos are not
        ' in it; loadForm and UpdateDoc handle them one by one.
        Return {rbwttc8, rbwttc16, rbrtnhsily, rbrtnhsiln, txtrtnhsil, rbrtyhsily, rbrtyhsiln, rbrhpvvy, rbrhpvvn, _
            rbaspy, rbaspn, rbaspna, chasppord, chaspitch, chasplure, chasppdras, chaspirrit, chaspbleed, _
            chasppdbm, chaspother, txtaspoth, rbdny, rbdnn, rbdnna, chdnap, chdnwn, chdnthick, chdnfpod, _
            chdnindur, chdnulcfis, chdnsfc, chdnother, chdngran, chdnhm, chdnpabn, txtdnfpod, txtdnother, rbinny, _
            rbinnn, rbinndnc, txtinnoth, rbpregy, rbpregn, rbpregna, rbpregrp, rbpregrn, rbpregri, rbhrapy, _
            rbhrapn, rbhraay, rbhraan, cbhraasw, cbhraadif, cbhraaputt, cbhraapro, cbhraahem, cbhraasto, _
            cbhraable, cbhraaoth, txthraaoth, rbosfy, rbosfn, cbosfer, cbosferi, cbosferp, cbosfery, cbosfern, _
            txtosfer, cbosfbl, cbosfbli, cbosfblp, cbosfbly, cbosfbln, txtosfbl, cbosfin, cbosfini, cbosfinp, _
            cbosfiny, cbosfinn, txtosfin, cbosfinf, cbosfinfi, cbosfinfp, cbosfinfy, cbosfinfn, txtosfinf, cbosfh, _
            cbosfhi, cbosfhp, cbosfhy, cbosfhn, txtosfh, cbosffi, cbosffii, cbosffip, cbosffiy, cbosffin, _
            txtosffi, cbosffist, cbosffisti, cbosffistp, cbosffisty, cbosffistn, txtosffist, cbosfsc, cbosfsci, _
            cbosfscp, cbosfscy, cbosfscn, txtosfsc, cbosfhs, cbosfhsi, cbosfhsp, cbosfhsy, cbosfhsn, txtosfhs, _
            cbosfex, cbosfexi, cbosfexp, cbosfexy, cbosfexn, txtosfex, cbosften, cbosfteni, cbosftenp, cbosfteny, _
            cbosftenn, txtosften, cbosful, cbosfuli, cbosfulp, cbosfuly, cbosfuln, txtosful, cbosfot, cbosfoti, _
            cbosfotp, cbosfoty, cbosfotn, txtosfot, rbcsscy, rbcsscn, rbcsbpy, rbcsbpn, rbcsbpna, rbcsshsily, _
            rbcsshsiln, rbcsnhsily, rbcsnhsiln, rbcssty, rbcsstn, rbpiy, rbpin, txtpiwhy, rbcondy, rbcondn, _
            rbtts5fu, rbttsim5, rbttsds8ws, rbttsds8wr, rbttsds8wm, rbttsdmoy, rbttsdmon, txtttsdmoy, rbttscaiy, _
            rbttscain, rbttscapy, rbttscapn, rbttspbmty, rbttspbmtn, rbttspumay, rbttspuman, rbttslrttr, _
            rbttslrtti, rbttslrttn, rbttslrttw, rbttsasyd, rbttsasyp, rbttsasn16, rbttsasnn, rbttsad5fu, _
            rbttsadim5, rbttsaci, rbttsacp, rbttsacip, rbttsdss, rbttsdsr, rbttsdsm}
    End Function

    ''' <summary>
    ''' Fills the form from the ASFORMIVTFTA row for Key, or sets up a new document: the study id
    ''' prefix, today's date and the last diagram used.
    ''' </summary>
    Private Sub loadForm()
        Dim command As New ADODB.Command
        Dim CmdRst As ADODB.Recordset
        Dim Visible_id As String = ""

        ' The folder's visible id is kept as the fallback study id for a saved record whose
        ' studyid is null.
        If Not (g_ManagerApplication Is Nothing) AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
            Visible_id = g_ManagerApplication.AllFolders.Folder.Visible_id
            txtstudyid.Text = Visible_id
        End If

        ' For a new document nothing is read. The visible id just shown is replaced by
        ' studyIDPrefix, and the diagram comes from getLastDiagramIndex, which is given 3.
        If NewDoc Then
            setDiagramsOnChartControl(getLastDiagramIndex(3, "ASFORMIVTFTA"))
            defaultDateToToday()
            txtstudyid.Text = studyIDPrefix
            Exit Sub
        End If

        command.ActiveConnection = gcn_SO
        ' Key is passed as a 24-character adChar parameter rather than pasted into the SQL, so a
        ' quote in it cannot alter the query.
        command.Parameters.Append(command.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, Key))
        command.CommandText = "select * from ASFORMIVTFTA where DOC_ID=?"
        CmdRst = command.Execute
        ' When the row is missing, the load stops here and none of the fields below are filled.
        If CmdRst.EOF Then
            MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
            Me.Close()
            CmdRst.Close()
            Exit Sub
        End If

        txtstudyid.Text = StrNull(CmdRst.Fields("studyid").Value, Visible_id)
        ' A date is applied only when DateNull gives a non-empty result. Otherwise the picker
        ' stays unchecked, so its checkbox shows whether a date was stored.
        If DateNull(CmdRst.Fields("mdate").Value) <> "" Then mtxtdate.Checked = True : mtxtdate.Value = CmdRst.Fields("mdate").Value
        txtVisitNumber.Text = StrNull(CmdRst.Fields("visitnum").Value, "")
        ' The visita, visitb and visitc columns are assigned straight to Checked, so each needs a
        ' value that converts to Boolean.
        rbVisitA.Checked = CmdRst.Fields("visita").Value
        rbVisitB.Checked = CmdRst.Fields("visitb").Value
        rbVisitC.Checked = CmdRst.Fields("visitc").Value
        exmnr1.Text = CmdRst.Fields("exmnr1").Value.ToString.Trim
        ' The four dates after this call are read one by one, and three of their columns are named
        ' unlike their controls, for example mtxtttssd8 for mtxtttssd8w.
        loadControls(CmdRst, dataControls())
        If DateNull(CmdRst.Fields("mtxtttssd8").Value) <> "" Then mtxtttssd8w.Checked = True : mtxtttssd8w.Value = CmdRst.Fields("mtxtttssd8").Value
        If DateNull(CmdRst.Fields("mtxtttsed8").Value) <> "" Then mtxtttsed8w.Checked = True : mtxtttsed8w.Value = CmdRst.Fields("mtxtttsed8").Value
        If DateNull(CmdRst.Fields("mtxtttsasd").Value) <> "" Then mtxtttsasd.Checked = True : mtxtttsasd.Value = CmdRst.Fields("mtxtttsasd").Value
        If DateNull(CmdRst.Fields("pregtmperf").Value) <> "" Then mtxtpregtmperf.Checked = True : mtxtpregtmperf.Value = CmdRst.Fields("pregtmperf").Value
        ddlPregTestType.Text = CmdRst.Fields("pregtsttyp").Value.ToString.Trim
        ddlPregPerfBy.Text = CmdRst.Fields("pregperfby").Value.ToString.Trim

        ' The diagrams are set before the annotations, which are drawn on the record's diagram.
        setDiagramsOnChartControl(CInt(StrNull(CmdRst.Fields("idiagram").Value, "3")))
        ' Annotations are read back by LoadAndFixAnnotationsFromDBToFile, the counterpart of
        ' SaveAnnotationsToFile in UpdateDoc. The cytology fields come from AllAnnotationsDAL by
        ' Key, which UpdateDoc fills through AllAnnotationsDAL.AddDoc.
        Dim serializedAnnotations As soa2Info = LoadAndFixAnnotationsFromDBToFile(CmdRst, "ASFORMIVTFTA", Key, "annotation")
        SOAnnotationChartControl1.setSerializedAnnotations(serializedAnnotations.JSONAnnotations, False, False)
        SOAnnotationChartControl1.setCytologyFields(AllAnnotationsDAL.getCytologyFields(Key))
        CmdRst.Close()
    End Sub

    ''' <summary>
    ''' A new document: the host's document in the open folder and its keyed row, then the save.
    ''' Returns False when no folder is open, or after showing a database error.
    ''' </summary>
    Public Function AddDoc() As Boolean
        Dim rsSO As New ADODB.RecordsetClass
        ' Without the host application or an open folder, nothing is created and btnOK_Click
        ' leaves the form open.
        If g_ManagerApplication Is Nothing OrElse Not g_ManagerApplication.AllFolders.Folder.IsOpen Then Return False
        Dim newDoc = g_ManagerApplication.AllFolders.Folder.documents.Add(Key, "ASFORMIVTFTA", "", "Interim Visit Topical Follow-Up - Treatment Arm")
        ' If the host returns no document, no row is inserted and the function falls through to
        ' False.
        If Not newDoc Is Nothing Then
            newDoc.flush()
            Try
                gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                ' The whole table is opened only to append to it. The new row holds just FLD_ID
                ' and DOC_ID until UpdateDoc(rsSO) writes the rest by Key.
                rsSO.Open("ASFORMIVTFTA", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
                rsSO.AddNew()
                rsSO.Fields("FLD_ID").Value = newDoc.fld_id
                rsSO.Fields("DOC_ID").Value = Key
                rsSO.Update()
                ' Finally closes rsSO only after UpdateDoc(rsSO) returns, so the row is still open
                ' for the annotation save. If that save fails, the inserted row and the host
                ' document remain, holding only their keys.
                Return UpdateDoc(rsSO)
            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            Finally
                If rsSO.State <> ADODB.ObjectStateEnum.adStateClosed Then rsSO.Close()
            End Try
        End If
        Return False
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
            ' The recordset is opened from the same parameterised query that loadForm uses, so the
            ' found row can be handed to UpdateDoc(rsData).
            rsSO.Open(cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rsSO.EOF Then Return UpdateDoc(rsSO)
            MsgBox("Cannot update")
            Return False
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        Finally
            If rsSO.State <> ADODB.ObjectStateEnum.adStateClosed Then rsSO.Close()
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
            ' This is recorded first, so even a save that fails later still sets the diagram that
            ' the next new document starts on.
            setLastDiagramIndex(SOAnnotationChartControl1.getDiagramIndex(), "ASFORMIVTFTA")
            ' A disabled field is saved blank.
            RBController.clearDisabledFields(Me.Controls)

            ' One timestamp feeds changedate, changetime and createdttm so they agree. For
            ' example, a stamp of 9:05:07 PM gives a changetime of "21:05:07", because HH is the
            ' 24-hour clock.
            Dim stamp As Date = Now
            Execute("UPDATE ASFORMIVTFTA SET changedate=DATE(" & stamp.Year & "," & stamp.Month & "," & stamp.Day & ") WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET changetime=? WHERE doc_id=?", stamp.ToString("HH:mm:ss"), Key)
            ' createdttm is written only for a new document, so later saves keep the creation
            ' time.
            If NewDoc Then Execute("UPDATE ASFORMIVTFTA SET createdttm=DATETIME(" & stamp.Year & "," & stamp.Month & "," & stamp.Day & "," & stamp.Hour & "," & stamp.Minute & "," & stamp.Second & ") WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET studyid = ? WHERE doc_id=?", txtstudyid.Text, Key)
            ' Val reads the leading number, so an empty box saves 0 and "12" saves 12.
            ' InvariantCulture keeps any decimal separator as a point inside the SQL.
            Execute("UPDATE ASFORMIVTFTA SET visitnum = " & Val(txtVisitNumber.Text).ToString(Globalization.CultureInfo.InvariantCulture) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET mdate = " & dateLiteral(mtxtdate.Text, False) & " WHERE doc_id=?", Key)
            ' Checked.ToString gives "True" or "False", so its first letter builds the logical
            ' literal (.T.) or (.F.).
            Execute("UPDATE ASFORMIVTFTA SET visita = (." & rbVisitA.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET visitb = (." & rbVisitB.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET visitc = (." & rbVisitC.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET exmnr1 = ? WHERE doc_id=?", exmnr1.Text, Key)
            ' saveControls writes every dataControls entry to its column, mirroring loadControls.
            ' It runs after clearDisabledFields, so the blanks set there are what get stored.
            saveControls("ASFORMIVTFTA", Key, dataControls())
            Execute("UPDATE ASFORMIVTFTA SET mtxtttssd8 = " & dateLiteral(mtxtttssd8w.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET mtxtttsed8 = " & dateLiteral(mtxtttsed8w.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET mtxtttsasd = " & dateLiteral(mtxtttsasd.Text, False) & " WHERE doc_id=?", Key)
            ' Only pregtmperf passes True to dateLiteral. This matches the date-and-time format
            ' that frmASFORMIVTFTA_Load gives to mtxtpregtmperf.
            Execute("UPDATE ASFORMIVTFTA SET pregtmperf = " & dateLiteral(mtxtpregtmperf.Text, True) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVTFTA SET pregtsttyp = ? WHERE doc_id=?", ddlPregTestType.Text, Key)
            Execute("UPDATE ASFORMIVTFTA SET pregperfby = ? WHERE doc_id=?", ddlPregPerfBy.Text, Key)
            ' loadForm reads idiagram back to choose the diagram before it draws the annotations.
            Execute("UPDATE ASFORMIVTFTA SET idiagram = " & SOAnnotationChartControl1.getDiagramIndex() & " WHERE doc_id=?", Key)

            ' rsData is the row the caller found or inserted. The annsummary column then keeps the
            ' clinical descriptors text beside the annotation file.
            SaveAnnotationsToFile(rsData, SOAnnotationChartControl1.getSerializedAnnotations(), "ASFORMIVTFTA", Key, "annotation")
            Execute("UPDATE ASFORMIVTFTA SET annsummary = ? WHERE doc_id=?", SOAnnotationChartControl1.getClinicalDescriptors(), Key)
            AllAnnotationsDAL.AddDoc(Key, "ASFORMIVTFTA", SOAnnotationChartControl1, True)
            Dim annotationToSave As SOAnnotationChart.AnnotationList = SOAnnotationChartControl1.getAnnotationList()
            ' Any one of the five annotation kinds triggers the summary image, so a chart with
            ' none of them saves no image. AddNewImage asks the user first and disposes the image
            ' on every path.
            If annotationToSave.BiopsyAnnotations.Count > 0 Or annotationToSave.CalloutAnnotations.Count > 0 Or annotationToSave.MarkerAnnotations.Count > 0 _
                Or annotationToSave.PolylineAnnotations.Count > 0 Or annotationToSave.RectangleAnnotations.Count > 0 Then
                AddNewImage(SOAnnotationChartControl1.getChartImage())
            End If
            ' Saved is set here too, so it is already True whenever AddDoc or UpdateDoc returns
            ' True.
            Saved = True
        Catch ex As Exception
            MsgBox(ex.StackTrace & vbCrLf & ex.ToString())
            Return False
        End Try
        Return True
    End Function

End Class
