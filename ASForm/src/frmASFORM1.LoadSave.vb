Partial Public Class frmASFORM1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the form into its ASFORM1 row, one statement per column keyed on doc_id = Key, as the
    ''' other visit forms do: the controls of dataControls in the columns of their names, dates as
    ''' literals, typed text and the key as parameters. The bleeding finding's radio group, whose
    ''' names are too long for a column each, keeps the text of its checked button. Then the
    ''' annotations, their summary and the Summary Image. An exception is shown and gives False.
    ''' </summary>
    Public Function UpdateDoc(ByVal rsData As ADODB.RecordsetClass) As Boolean
        ' Every statement below runs in order, and the first exception skips all the ones after it
        ' and goes to the Catch, which shows it and returns False.
        Try
            ' loadForm reads this back through getLastDiagramIndex with the same "ASFORM1" name,
            ' so a new document opens on the diagram last saved here.
            setLastDiagramIndex(SOAnnotationChartControl1.getDiagramIndex(), "ASFORM1")
            ' This runs before any column is written, so the values saved below are read only
            ' after it has acted on the form's controls.
            RBController.clearDisabledFields(Me.Controls)

            ' One timestamp is taken so that changedate, changetime and createdttm all describe
            ' the same instant. At 9:05:07, for example, changetime gets "09:05:07" and createdttm
            ' gets hour 9, minute 5 and second 7.
            Dim stamp As Date = Now
            ' The date is built from its year, month and day numbers and is not formatted as text.
            Execute("UPDATE ASFORM1 SET changedate=DATE(" & stamp.Year.ToString & "," & stamp.Month.ToString & "," & stamp.Day.ToString & ") WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET changetime=? WHERE doc_id=?", stamp.ToString("HH:mm:ss"), Key)
            ' The creation time is written only for a new document, so later edits keep the
            ' original value.
            If NewDoc Then Execute("UPDATE ASFORM1 SET createdttm=DATETIME(" & stamp.Year.ToString & "," & stamp.Month.ToString & "," & stamp.Day.ToString & "," & stamp.Hour.ToString & "," & stamp.Minute.ToString & "," & stamp.Second.ToString & ") WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET studyid = ? WHERE doc_id=?", Me.txtstudyid.Text, Key)
            ' A blank box stores 0. Otherwise Val reads the leading number, so "12a" gives 12 and
            ' "abc" gives 0. The invariant culture writes "2.5" with a point whatever the user's
            ' locale.
            Execute("UPDATE ASFORM1 SET visitnum = " & If(String.IsNullOrEmpty(txtVisitNumber.Text), "0", Val(txtVisitNumber.Text).ToString(Globalization.CultureInfo.InvariantCulture)) & " WHERE doc_id=?", Key)
            ' Date columns go through dateLiteral and are spliced into the SQL. The four pickers
            ' below use the same route.
            Execute("UPDATE ASFORM1 SET mdate = " & dateLiteral(Me.mtxtdate.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET exmnr1 = ? WHERE doc_id=?", Me.ddlExaminer1.Text, Key)
            ' Each control in dataControls goes to the column of its own name. Adding a control
            ' there therefore needs a column with the same name.
            saveControls("ASFORM1", Key, dataControls())
            ' The checked button's caption is stored, or "" if neither is checked. loadForm
            ' re-checks a button only on an exact caption match, so renaming a button orphans the
            ' rows already saved.
            Execute("UPDATE ASFORM1 SET rbosigcfbl = ? WHERE doc_id=?", If(rbosigcfbli.Checked, rbosigcfbli.Text, If(rbosigcfblp.Checked, rbosigcfblp.Text, "")), Key)
            ' The column name is one letter shorter than the control's name. loadForm reads the
            ' same column.
            Execute("UPDATE ASFORM1 SET txtosigcfb = ? WHERE doc_id=?", Me.txtosigcfbl.Text, Key)
            Execute("UPDATE ASFORM1 SET mtxtfolup = " & dateLiteral(Me.mtxtfolup.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET mtxttuadte = " & dateLiteral(Me.mtxttuadte.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET mtxttgtrea = " & dateLiteral(Me.mtxttgtrea.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET mtxttglate = " & dateLiteral(Me.mtxttglate.Text, False) & " WHERE doc_id=?", Key)
            ' loadForm reads this back, using 3 when the column is null.
            Execute("UPDATE ASFORM1 SET idiagram = " & SOAnnotationChartControl1.getDiagramIndex.ToString & " WHERE doc_id=?", Key)

            ' loadForm reads the annotations back with LoadAndFixAnnotationsFromDBToFile, using
            ' the same form name, Key and "annotation" arguments.
            SaveAnnotationsToFile(rsData, SOAnnotationChartControl1.getSerializedAnnotations(), "ASFORM1", Key, "annotation")
            Execute("UPDATE ASFORM1 SET annsummary = ? WHERE doc_id=?", SOAnnotationChartControl1.getClinicalDescriptors(), Key)
            ' loadForm later gets the cytology fields for this Key back from AllAnnotationsDAL.
            AllAnnotationsDAL.AddDoc(Key, "ASFORM1", SOAnnotationChartControl1, True)
            Dim annotationToSave As SOAnnotationChart.AnnotationList = SOAnnotationChartControl1.getAnnotationList()
            ' An image is added only if at least one of the five lists is non-empty. A single
            ' marker is enough, while a chart with no annotations adds no image.
            If ((annotationToSave.BiopsyAnnotations.Count > 0) _
                Or (annotationToSave.CalloutAnnotations.Count > 0) _
                Or (annotationToSave.MarkerAnnotations.Count > 0) _
                Or (annotationToSave.PolylineAnnotations.Count > 0) _
                Or (annotationToSave.RectangleAnnotations.Count > 0)) Then
                AddNewImage(SOAnnotationChartControl1.getChartImage())
            End If
            Saved = True
        Catch ex As Exception
            MsgBox(ex.StackTrace & vbCrLf & ex.ToString(), MsgBoxStyle.OkOnly, Nothing)
            ' AddDoc and the parameterless UpdateDoc pass this False on, and btnOK_Click then
            ' leaves the form open.
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' As in the other visit forms: size and position, the blankable date pickers, the chart's
    ''' annotation-type event, the instructions, the radio-button links and the examiner list,
    ''' then the document.
    ''' </summary>
    Private Sub frmASFORM1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AlnoRix.SizePositionRetainer.loadSizePosition(Me)
        ' These five pickers are the same ones UpdateDoc saves through dateLiteral and loadForm
        ' fills from the row.
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtdate, shortDateFormat)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtfolup, shortDateFormat)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxttuadte, shortDateFormat)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxttgtrea, shortDateFormat)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxttglate, shortDateFormat)
        ' The handler is attached on Load, so the lesion rows are rebuilt whenever the chart's
        ' current annotation type changes.
        AddHandler SOAnnotationChartControl1.getSOAnnotationChartInstance().CurrentAnnotationTypeChanged, AddressOf ann_CurrentAnnotationType_Changed
        fillInstructions()
        ' The radio-button controllers are hooked up before loadForm sets the saved answers, so
        ' their triggers see those values.
        buildRBControls()
        ' The examiner items are added before loadForm sets the examiner text.
        initDropDowns()
        loadForm()
        ' This runs last so the caret lands after the study id that loadForm filled in.
        startOnStudyID()
    End Sub

    ''' <summary>The controls saved in the columns of their names (see loadControls and saveControls).</summary>
    Private Function dataControls() As Control()
        ' loadControls and saveControls both take this list. The bleeding finding's two radio
        ' buttons are left out because UpdateDoc and loadForm handle them separately.
        Return {rbanswy, rbanswn, rbanswna, txtansspec, rbspyes, rbspno, rbspna, cbsppaind, cbsplprep, _
            cbspirrita, cbsppainbo, cbspitchin, cbspbleedi, cbsppainra, txtspother, rbdrnrmlye, rbdrnrmlno, _
            rbdrnrmlna, cbdranalpa, cbdrindura, cbdrwarty, cbdrulcer, cbdrgranul, cbdrhardma, cbdrthicke, _
            cbdrsuspca, cbdrprnor, txtdrdescr, txtdrother, rbinyes, rbinno, rbindnc, txtinspeci, rbhrayes, _
            rbhrano, cbhraswell, cbhrastool, cbhrableed, cbhrahemor, cbhrapaint, cbhraprola, cbhradiffu, _
            txthraothe, rbosiyes, rbosino, cbosigcfbl, cbosihem, rbosihemi, rbosihemp, txtosihemd, cbosifis, _
            rbosifisi, rbosifisp, txtosifisd, cbosifst, rbosifsti, rbosifstp, txtosifstd, cbosiscr, _
            rbosiscri, rbosiscrp, txtosiscrd, cbosihsv, rbosihsvi, rbosihsvp, txtosihsvd, cbosiexc, _
            rbosiexci, rbosiexcp, txtosiexcd, cbosioth, rbosiothi, rbosiothp, txtosiothd, rbsesfy, rbsesfn, _
            rbsesuscay, rbsesuscan, rbseconhsy, rbseconhsn, rbcondytry, rbcondytrn, rbrndasstr, rbrndassam, _
            rblchngyes, rblchngno, txtlchngs, rbptacyes, rbptacno, txtptother, rbptaayes, rbptaano, _
            txtptaspec, rbpthayes, rbpthano, txtpthaspe, rbptteyes, rbptteno, txtpttespe, rbptcyes, rbptcno, _
            txtptcspec, txtptcsum, rbtuai, rbtuap, rbtgl5i, rbtgl5p, rbtg5fui, rbtg5fup, rbtghei, rbtghep, _
            rbtgici, rbtgicp, rbcadno, rbcadpres, rbcaddisp, txtcadspec, rbcpino, rbcpiinert, rbcpiwf, _
            txtcpispec, rbcfdyes, rbcfdno, txtcfdspec, rbcaiyes, rbcaino, txtcaispec, txtcomment}
    End Function

    ''' <summary>
    ''' Fills the form from the ASFORM1 row for Key; a new document starts on the last diagram, today's
    ''' date and the study-id prefix.
    ''' </summary>
    Private Sub loadForm()
        Dim command As New ADODB.Command
        Dim CmdRst As ADODB.Recordset
        Dim Visible_id As String = ""

        ' The open folder's visible id is the fallback study id. It stays empty when no folder is
        ' open.
        If Not (g_ManagerApplication Is Nothing) _
                AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
            Visible_id = g_ManagerApplication.AllFolders.Folder.Visible_id
            txtstudyid.Text = Visible_id
        End If

        If NewDoc = True Then
            setDiagramsOnChartControl(getLastDiagramIndex(3, "ASFORM1"))
            defaultDateToToday()
            ' For a new document the prefix replaces the folder id set above.
            txtstudyid.Text = mdlMain.studyIDPrefix
        Else
            command.ActiveConnection = gcn_SO
            ' Key is bound as a 24-character adChar input parameter.
            command.Parameters.Append(command.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, Key))
            command.CommandText = "select * from ASFORM1 where DOC_ID=?"
            CmdRst = command.Execute
            If Not CmdRst.EOF Then
                ' A null studyid falls back to the folder's visible id.
                txtstudyid.Text = StrNull(CmdRst.Fields("studyid").Value, Visible_id)
                Dim datestring As String
                ' An empty string means no stored date, and the picker is then left as it is.
                datestring = DateNull(CmdRst.Fields("mdate").Value)
                If Not String.IsNullOrEmpty(datestring) Then
                    mtxtdate.Checked = True
                    mtxtdate.Value = CDate(datestring)
                End If
                txtVisitNumber.Text = StrNull(CmdRst.Fields("visitnum").Value, "")
                ' A null value turns into "" here, because DBNull.ToString returns an empty
                ' string.
                ddlExaminer1.Text = CmdRst.Fields("exmnr1").Value.ToString.Trim
                loadControls(CmdRst, dataControls())
                Dim rbosigcfbl As String = StrNull(CmdRst.Fields("rbosigcfbl").Value, "")
                ' A stored "" matches neither caption, so both buttons end up unchecked.
                rbosigcfbli.Checked = (rbosigcfbl = rbosigcfbli.Text)
                rbosigcfblp.Checked = (rbosigcfbl = rbosigcfblp.Text)
                txtosigcfbl.Text = CmdRst.Fields("txtosigcfb").Value
                datestring = DateNull(CmdRst.Fields("mtxtfolup").Value)
                If Not String.IsNullOrEmpty(datestring) Then
                    mtxtfolup.Checked = True
                    mtxtfolup.Value = CDate(datestring)
                End If
                datestring = DateNull(CmdRst.Fields("mtxttuadte").Value)
                If Not String.IsNullOrEmpty(datestring) Then
                    mtxttuadte.Checked = True
                    mtxttuadte.Value = CDate(datestring)
                End If
                datestring = DateNull(CmdRst.Fields("mtxttgtrea").Value)
                If Not String.IsNullOrEmpty(datestring) Then
                    mtxttgtrea.Checked = True
                    mtxttgtrea.Value = CDate(datestring)
                End If
                datestring = DateNull(CmdRst.Fields("mtxttglate").Value)
                If Not String.IsNullOrEmpty(datestring) Then
                    mtxttglate.Checked = True
                    mtxttglate.Value = CDate(datestring)
                End If
                ' A null value gives "3". The trimmed text is then converted to Integer, so " 2 "
                ' becomes 2.
                Dim dgindex As Integer = StrNull(CmdRst.Fields("idiagram").Value, "3").ToString.Trim
                setDiagramsOnChartControl(dgindex)
                Dim serilizedAnnotations As soa2Info
                ' The diagrams are set on the chart just above, before these annotations are
                ' loaded onto it.
                serilizedAnnotations = LoadAndFixAnnotationsFromDBToFile(CmdRst, "ASFORM1", Key, "annotation")
                SOAnnotationChartControl1.setSerializedAnnotations(serilizedAnnotations.JSONAnnotations, False, False)
                SOAnnotationChartControl1.setCytologyFields(AllAnnotationsDAL.getCytologyFields(Key))
            Else
                ' When no row is found the form is closed, and CmdRst is still closed afterwards.
                MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
                Me.Close()
            End If
            CmdRst.Close()
        End If
    End Sub

End Class
