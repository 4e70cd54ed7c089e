Partial Public Class frmASFORMIVATA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Radio-button links and lists are set up before loadForm fills them; focus lands last, after
    ''' the study id that loadForm filled in.
    ''' </summary>
    Private Sub frmASFORMIVATA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AlnoRix.SizePositionRetainer.loadSizePosition(Me)
        ' The first picker shows only the short date; the second appends "hh:mm tt", so the
        ' pregnancy test field holds an hour, minutes and AM/PM as well as a date.
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtdate, shortDateFormat)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtpregtmperf, shortDateFormat & " hh:mm tt")
        buildRBControls()
        initDropDowns()
        loadForm()
        startOnStudyID()
    End Sub

    ''' <summary>
    ''' The caret goes after the last character, a zero-length selection at TextLength, so typing
    ''' adds to the prefix or loaded study id instead of replacing it.
    ''' </summary>
    Private Sub startOnStudyID()
        txtstudyid.Select()
        txtstudyid.Select(txtstudyid.TextLength, 0)
    End Sub

    ''' <summary>
    ''' Checked must be set for the picker to carry a value; DateTime.Today has no time part.
    ''' </summary>
    Private Sub defaultDateToToday()
        mtxtdate.Checked = True
        mtxtdate.Value = DateTime.Today
    End Sub

    ''' <summary>
    ''' Each drop-down is filled from its own lookup key, and the F2 handlers below open the picker
    ''' with the same key, so both draw on one list.
    ''' </summary>
    Private Sub initDropDowns()
        fillLookup(ddlExaminer1, "ASFORM.Examiner")
        fillLookup(ddlPregPerfBy, "ASFORM.PregPerfBy")
        fillLookup(ddlPregTestType, "ASFORM.PregTestType")
    End Sub

    ''' <summary>
    ''' Only F2 opens the picker; other keys leave the drop-down to normal typing.
    ''' </summary>
    Private Sub ddlExaminer1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ddlExaminer1.KeyUp
        If e.KeyCode = Keys.F2 Then pickLookup(ddlExaminer1, "ASFORM.Examiner", "Examiner:")
    End Sub

    Private Sub ddlPregPerfBy_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ddlPregPerfBy.KeyUp
        If e.KeyCode = Keys.F2 Then pickLookup(ddlPregPerfBy, "ASFORM.PregPerfBy", "Performed By:")
    End Sub

    Private Sub ddlPregTestType_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ddlPregTestType.KeyUp
        If e.KeyCode = Keys.F2 Then pickLookup(ddlPregTestType, "ASFORM.PregTestType", "Test Type:")
    End Sub

    ''' <summary>
    ''' The check runs on every key release, so one bad character clears the whole box. For example,
    ''' "-" alone fails TryParse and is cleared, while "-5" parses and stays.
    ''' </summary>
    Private Sub txtVisitNumber_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtVisitNumber.KeyUp
        Dim num As Integer
        ' Text that is not a whole number is cleared.
        If Not Integer.TryParse(txtVisitNumber.Text, num) Then txtVisitNumber.Text = ""
    End Sub

    ''' <summary>
    ''' Panel1 follows the form's size. For a form 700 high with Panel1.Top at 50, the height is 700
    ''' - (50 + 40) = 610, and the width is always 30 less than the form's.
    ''' </summary>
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
        ' CreateGRI gives the editor its own key for the Forms collection, while LaunchingDocID
        ' links it back to this document's Key.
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
        ' The editor is registered in Forms under its new key before it is shown.
        Forms.Add(FormKey, frmLI)
        Dim returnInfo As String = SOAnnotationChartControl1.getSerializedAnnotations()
        ' The diagram index, diagram list, annotations and the new-doc and treatment-arm flags are
        ' copied only when this chart has serialized annotations; otherwise the editor keeps its
        ' own defaults.
        If Not String.IsNullOrEmpty(returnInfo) Then
            frmLI.diagramIndex = _diagramIndex
            frmLI.soannOptions.Diagrams = diagramList.Diagrams
            frmLI.SoAnnotationChartControl1.setSerializedAnnotations(returnInfo, False, False)
            frmLI.SoAnnotationChartControl1.isNewDoc = NewDoc
            frmLI.SoAnnotationChartControl1.isInTreatmentArm = True
        End If
        ' Cytology fields are copied whether or not annotations exist, and skipped when the chart
        ' returns Nothing.
        Dim cytologyFields As SOAnnotationChartControl.SOAnnotationChartControl.CytologyFields = SOAnnotationChartControl1.getCytologyFields()
        If Not cytologyFields Is Nothing Then frmLI.SoAnnotationChartControl1.setCytologyFields(cytologyFields)
        ' On OK the editor's chart control, with locked and orange-red annotations removed,
        ' becomes this form's SOAnnotationChartControl1. Only the cancel path disposes the editor,
        ' since on OK its control stays in use.
        If frmLI.ShowDialog(Me) = DialogResult.OK Then
            frmLI.SoAnnotationChartControl1.getSOAnnotationChartInstance.DeleteAllLockedAndOrangeRedAnnotations()
            SOAnnotationChartControl1 = frmLI.SoAnnotationChartControl1
            ' _diagramIndex is refreshed from the adopted control so the next editor launch starts
            ' on the diagram chosen here.
            _diagramIndex = SOAnnotationChartControl1.getDiagramIndex()
        Else
            frmLI.Dispose()
        End If
        frmLI = Nothing
    End Sub

    Private Sub btnManagementPlan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnManagementPlan.Click
        ' The lesion editor opens on its cytology / management plan tab while the flag is set.
        Me.Tag = New FormTag With {.gotoCytology = True}
        btnLesions_Click(sender, e)
        ' The flag is cleared once the modal editor returns, so a later Lesions click opens on the
        ' default tab.
        Me.Tag = New FormTag With {.gotoCytology = False}
    End Sub

    ''' <summary>The controls saved in the columns of their names (see loadControls and saveControls).</summary>
    Private Function dataControls() As Control()
        ' Any control in this array is both read and written by its own column name. The date,
        ' visit, examiner and pregnancy test fields are not in it and are handled by hand in
        ' loadForm and UpdateDoc.
        Return {rbrtnhsily, rbrtnhsiln, txtrtnhsil, rbrtyhsily, rbrtyhsiln, rbrhpvvy, rbrhpvvn, rbaspy, rbaspn, _
            rbaspna, chasppord, chaspitch, chasplure, chasppdras, chaspirrit, chaspbleed, chasppdbm, chaspother, _
            txtaspoth, rbdny, rbdnn, rbdnna, chdnap, chdnwn, chdnthick, chdnfpod, chdnindur, chdnulcfis, chdnsfc, _
            chdnother, chdngran, chdnhm, chdnpabn, txtdnfpod, txtdnother, rbinny, rbinnn, rbinndnc, txtinnoth, _
            rbpregy, rbpregn, rbpregna, rbpregrp, rbpregrn, rbpregri, rbhraay, rbhraan, cbhraasw, cbhraadif, _
            cbhraaputt, cbhraapro, cbhraahem, cbhraasto, cbhraable, cbhraaoth, txthraaoth, rbosfy, rbosfn, _
            chosfble, rbosfblei, rbosfblep, txtosfble, cbosfinf, rbosfinfi, rbosfinfp, txtosfinf, cbosfhem, _
            rbosfhemi, rbosfhemp, txtosfhem, cbosffi, rbosffii, rbosffip, txtosffi, cbosffis, rbosffisi, _
            rbosffisp, txtosffis, cbosfsc, rbosfsci, rbosfscp, txtosfsc, cbosfhsv, rbosfhsvi, rbosfhsvp, _
            txtosfhsv, cbosfexc, rbosfexci, rbosfexcp, txtosfexc, cboafih, cboafihi, cboafihp, txtoafih, cbosfoth, _
            rbosfothi, rbosfothp, txtosfoth, rbcssfcy, rbcssfcn, rbcsbpy, rbcsbpn, rbcsbpna, rbpiy, rbpin, _
            txtpiwhy, rbcondy, rbcondn, rbpaacy, rbpaacn, txtpaac, rbpaaay, rbpaaan, txtpaaa, rbpahay, rbpahan, _
            txtpaha, rbpaty, rbpatn, txtpat, rbpacy, rbpacn, txtpac, rbpaaby, rbpaabn, txtpaab, txtpasum}
    End Function

    ''' <summary>
    ''' Fills the form from the ASFORMIVATA row for Key, or sets up a new document: the study id
    ''' prefix, today's date and the last diagram used.
    ''' </summary>
    Private Sub loadForm()
        Dim command As New ADODB.Command
        Dim CmdRst As ADODB.Recordset
        Dim Visible_id As String = ""

        ' The open folder's Visible_id becomes the study id used when the record's studyid is
        ' null.
        If Not (g_ManagerApplication Is Nothing) AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
            Visible_id = g_ManagerApplication.AllFolders.Folder.Visible_id
            txtstudyid.Text = Visible_id
        End If

        ' A new document has no row to read. It gets the diagram index UpdateDoc last stored for
        ' ASFORMIVATA, today's date, and the study id prefix, which replaces the Visible_id set
        ' above.
        If NewDoc Then
            setDiagramsOnChartControl(getLastDiagramIndex(3, "ASFORMIVATA"))
            defaultDateToToday()
            txtstudyid.Text = studyIDPrefix
            Exit Sub
        End If

        command.ActiveConnection = gcn_SO
        ' Key goes in as a 24-character fixed-width parameter rather than being joined into the
        ' SQL text.
        command.Parameters.Append(command.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, Key))
        command.CommandText = "select * from ASFORMIVATA where DOC_ID=?"
        CmdRst = command.Execute
        ' A missing row ends loading: the form is asked to close, and the recordset is closed
        ' before returning.
        If CmdRst.EOF Then
            MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
            Me.Close()
            CmdRst.Close()
            Exit Sub
        End If

        txtstudyid.Text = StrNull(CmdRst.Fields("studyid").Value, Visible_id)
        ' A picker is checked and set only when DateNull gives non-empty text; a null date leaves
        ' it as it was.
        If DateNull(CmdRst.Fields("mdate").Value) <> "" Then mtxtdate.Checked = True : mtxtdate.Value = CmdRst.Fields("mdate").Value
        txtVisitNumber.Text = StrNull(CmdRst.Fields("visitnum").Value, "")
        rbVisitA.Checked = CmdRst.Fields("visita").Value
        rbVisitB.Checked = CmdRst.Fields("visitb").Value
        rbVisitC.Checked = CmdRst.Fields("visitc").Value
        ' ToString turns a null field into an empty string, and Trim strips padding before the
        ' text is put in the drop-down.
        ddlExaminer1.Text = CmdRst.Fields("exmnr1").Value.ToString.Trim
        loadControls(CmdRst, dataControls())
        If DateNull(CmdRst.Fields("pregtmperf").Value) <> "" Then mtxtpregtmperf.Checked = True : mtxtpregtmperf.Value = CmdRst.Fields("pregtmperf").Value
        ddlPregTestType.Text = CmdRst.Fields("pregtsttyp").Value.ToString.Trim
        ddlPregPerfBy.Text = CmdRst.Fields("pregperfby").Value.ToString.Trim

        ' The diagrams are set before the annotations, which are drawn on the record's diagram.
        setDiagramsOnChartControl(CInt(StrNull(CmdRst.Fields("idiagram").Value, "3")))
        ' Only the JSONAnnotations part of the returned soa2Info is handed to the chart.
        Dim serializedAnnotations As soa2Info = LoadAndFixAnnotationsFromDBToFile(CmdRst, "ASFORMIVATA", Key, "annotation")
        SOAnnotationChartControl1.setSerializedAnnotations(serializedAnnotations.JSONAnnotations, False, False)
        ' Cytology fields are read from AllAnnotationsDAL by Key, not from this recordset.
        SOAnnotationChartControl1.setCytologyFields(AllAnnotationsDAL.getCytologyFields(Key))
        CmdRst.Close()
    End Sub

    ''' <summary>
    ''' Saves the form into the ASFORMIVATA row of Key, one UPDATE a column, then the annotations (a
    ''' file beside the document), their summary and the folder's lesion tables. Returns False after
    ''' showing any error; the columns already written stay.
    ''' </summary>
    Public Function UpdateDoc(ByVal rsData As ADODB.RecordsetClass) As Boolean
        Try
            ' The diagram in use is stored as this form type's last diagram, which loadForm gives
            ' to the next new document.
            setLastDiagramIndex(SOAnnotationChartControl1.getDiagramIndex(), "ASFORMIVATA")
            ' A disabled field is saved blank.
            RBController.clearDisabledFields(Me.Controls)

            ' One timestamp keeps changedate, changetime and createdttm in agreement. For month 3,
            ' day 2 at 14:05:09, the parts become DATE(year,3,2) and the string "14:05:09", with
            ' HH giving a 24-hour clock.
            Dim stamp As Date = Now
            Execute("UPDATE ASFORMIVATA SET changedate=DATE(" & stamp.Year & "," & stamp.Month & "," & stamp.Day & ") WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET changetime=? WHERE doc_id=?", stamp.ToString("HH:mm:ss"), Key)
            If NewDoc Then Execute("UPDATE ASFORMIVATA SET createdttm=DATETIME(" & stamp.Year & "," & stamp.Month & "," & stamp.Day & "," & stamp.Hour & "," & stamp.Minute & "," & stamp.Second & ") WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET studyid = ? WHERE doc_id=?", txtstudyid.Text, Key)
            ' Val reads the leading number, so "12" saves 12 and an empty box saves 0;
            ' InvariantCulture keeps a "." decimal point in the SQL.
            Execute("UPDATE ASFORMIVATA SET visitnum = " & Val(txtVisitNumber.Text).ToString(Globalization.CultureInfo.InvariantCulture) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET mdate = " & dateLiteral(mtxtdate.Text, False) & " WHERE doc_id=?", Key)
            ' Checked.ToString gives "True" or "False", so its first letter builds the logical
            ' literal (.T.) or (.F.).
            Execute("UPDATE ASFORMIVATA SET visita = (." & rbVisitA.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET visitb = (." & rbVisitB.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET visitc = (." & rbVisitC.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET exmnr1 = ? WHERE doc_id=?", ddlExaminer1.Text, Key)
            ' saveControls writes every control listed in dataControls, after clearDisabledFields
            ' has already blanked the disabled ones.
            saveControls("ASFORMIVATA", Key, dataControls())
            Execute("UPDATE ASFORMIVATA SET pregtmperf = " & dateLiteral(mtxtpregtmperf.Text, True) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORMIVATA SET pregtsttyp = ? WHERE doc_id=?", ddlPregTestType.Text, Key)
            Execute("UPDATE ASFORMIVATA SET pregperfby = ? WHERE doc_id=?", ddlPregPerfBy.Text, Key)
            Execute("UPDATE ASFORMIVATA SET idiagram = " & SOAnnotationChartControl1.getDiagramIndex() & " WHERE doc_id=?", Key)

            ' The annotations are written before annsummary and AddDoc, which both read the same
            ' chart control.
            SaveAnnotationsToFile(rsData, SOAnnotationChartControl1.getSerializedAnnotations(), "ASFORMIVATA", Key, "annotation")
            Execute("UPDATE ASFORMIVATA SET annsummary = ? WHERE doc_id=?", SOAnnotationChartControl1.getClinicalDescriptors(), Key)
            AllAnnotationsDAL.AddDoc(Key, "ASFORMIVATA", SOAnnotationChartControl1, True)
            Dim annotationToSave As SOAnnotationChart.AnnotationList = SOAnnotationChartControl1.getAnnotationList()
            ' The summary image is offered only when at least one biopsy, callout, marker,
            ' polyline or rectangle annotation exists. AddNewImage asks the user and disposes the
            ' image either way.
            If annotationToSave.BiopsyAnnotations.Count > 0 Or annotationToSave.CalloutAnnotations.Count > 0 Or annotationToSave.MarkerAnnotations.Count > 0 _
                Or annotationToSave.PolylineAnnotations.Count > 0 Or annotationToSave.RectangleAnnotations.Count > 0 Then
                AddNewImage(SOAnnotationChartControl1.getChartImage())
            End If
            ' btnOK_Click sets Saved again after this returns True.
            Saved = True
        Catch ex As Exception
            MsgBox(ex.StackTrace & vbCrLf & ex.ToString())
            ' Returning False stops btnOK_Click before it closes the form.
            Return False
        End Try
        Return True
    End Function

End Class
