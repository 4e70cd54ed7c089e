Partial Public Class frmASFORM1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the form into its ASFORM1 row, one statement per column keyed on doc_id = Key, as the
    ''' other visit forms do: logicals as (.T.)/(.F.), dates as literals, typed text and the key as
    ''' parameters. The bleeding finding's radio group, whose names are
    ''' too long for a column each, keeps the text of its checked button. Then the annotations, their
    ''' summary and the Summary Image. An exception is shown and gives False.
    ''' </summary>
    Public Function UpdateDoc(ByVal rsData As ADODB.RecordsetClass) As Boolean
        Try
            setLastDiagramIndex(SOAnnotationChartControl1.getDiagramIndex(), "ASFORM1")
            RBController.clearDisabledFields(Me.Controls)

            Execute("UPDATE ASFORM1 SET changedate=DATE(" & Now.Year.ToString & "," & Now.Month.ToString & "," & Now.Day.ToString & ") WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET changetime=? WHERE doc_id=?", Now.ToString("HH:mm:ss"), Key)
            Execute("UPDATE ASFORM1 SET createdttm=DATETIME(" & Now.Year.ToString & "," & Now.Month.ToString & "," & Now.Day.ToString & "," & Now.Hour.ToString & "," & Now.Minute.ToString & "," & Now.Second.ToString & ") WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET studyid = ? WHERE doc_id=?", Me.txtstudyid.Text, Key)
            Execute("UPDATE ASFORM1 SET visitnum = " & If(String.IsNullOrEmpty(txtVisitNumber.Text), "0", Val(txtVisitNumber.Text).ToString(Globalization.CultureInfo.InvariantCulture)) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET mdate = " & dateLiteral(Me.mtxtdate.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET exmnr1 = ? WHERE doc_id=?", Me.ddlExaminer1.Text, Key)
            Execute("UPDATE ASFORM1 SET rbanswy = (." & Me.rbanswy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbanswn = (." & Me.rbanswn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbanswna = (." & Me.rbanswna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtansspec = ? WHERE doc_id=?", Me.txtansspec.Text, Key)
            Execute("UPDATE ASFORM1 SET rbspyes = (." & Me.rbspyes.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbspno = (." & Me.rbspno.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbspna = (." & Me.rbspna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbsppaind = (." & Me.cbsppaind.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbsplprep = (." & Me.cbsplprep.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbspirrita = (." & Me.cbspirrita.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbsppainbo = (." & Me.cbsppainbo.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbspitchin = (." & Me.cbspitchin.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbspbleedi = (." & Me.cbspbleedi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbsppainra = (." & Me.cbsppainra.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtspother = ? WHERE doc_id=?", Me.txtspother.Text, Key)
            Execute("UPDATE ASFORM1 SET rbdrnrmlye = (." & Me.rbdrnrmlye.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbdrnrmlno = (." & Me.rbdrnrmlno.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbdrnrmlna = (." & Me.rbdrnrmlna.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbdranalpa = (." & Me.cbdranalpa.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbdrindura = (." & Me.cbdrindura.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbdrwarty = (." & Me.cbdrwarty.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbdrulcer = (." & Me.cbdrulcer.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbdrgranul = (." & Me.cbdrgranul.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbdrhardma = (." & Me.cbdrhardma.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbdrthicke = (." & Me.cbdrthicke.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbdrsuspca = (." & Me.cbdrsuspca.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbdrprnor = (." & Me.cbdrprnor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtdrdescr = ? WHERE doc_id=?", Me.txtdrdescr.Text, Key)
            Execute("UPDATE ASFORM1 SET txtdrother = ? WHERE doc_id=?", Me.txtdrother.Text, Key)
            Execute("UPDATE ASFORM1 SET rbinyes = (." & Me.rbinyes.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbinno = (." & Me.rbinno.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbindnc = (." & Me.rbindnc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtinspeci = ? WHERE doc_id=?", Me.txtinspeci.Text, Key)
            Execute("UPDATE ASFORM1 SET rbhrayes = (." & Me.rbhrayes.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbhrano = (." & Me.rbhrano.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbhraswell = (." & Me.cbhraswell.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbhrastool = (." & Me.cbhrastool.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbhrableed = (." & Me.cbhrableed.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbhrahemor = (." & Me.cbhrahemor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbhrapaint = (." & Me.cbhrapaint.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbhraprola = (." & Me.cbhraprola.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbhradiffu = (." & Me.cbhradiffu.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txthraothe = ? WHERE doc_id=?", Me.txthraothe.Text, Key)
            Execute("UPDATE ASFORM1 SET rbosiyes = (." & Me.rbosiyes.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosino = (." & Me.rbosino.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET cbosigcfbl = (." & Me.cbosigcfbl.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosigcfbl = ? WHERE doc_id=?", If(rbosigcfbli.Checked, rbosigcfbli.Text, If(rbosigcfblp.Checked, rbosigcfblp.Text, "")), Key)
            Execute("UPDATE ASFORM1 SET txtosigcfb = ? WHERE doc_id=?", Me.txtosigcfbl.Text, Key)
            Execute("UPDATE ASFORM1 SET cbosihem = (." & Me.cbosihem.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosihemi = (." & Me.rbosihemi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosihemp = (." & Me.rbosihemp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtosihemd = ? WHERE doc_id=?", Me.txtosihemd.Text, Key)
            Execute("UPDATE ASFORM1 SET cbosifis = (." & Me.cbosifis.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosifisi = (." & Me.rbosifisi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosifisp = (." & Me.rbosifisp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtosifisd = ? WHERE doc_id=?", Me.txtosifisd.Text, Key)
            Execute("UPDATE ASFORM1 SET cbosifst = (." & Me.cbosifst.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosifsti = (." & Me.rbosifsti.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosifstp = (." & Me.rbosifstp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtosifstd = ? WHERE doc_id=?", Me.txtosifstd.Text, Key)
            Execute("UPDATE ASFORM1 SET cbosiscr = (." & Me.cbosiscr.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosiscri = (." & Me.rbosiscri.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosiscrp = (." & Me.rbosiscrp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtosiscrd = ? WHERE doc_id=?", Me.txtosiscrd.Text, Key)
            Execute("UPDATE ASFORM1 SET cbosihsv = (." & Me.cbosihsv.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosihsvi = (." & Me.rbosihsvi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosihsvp = (." & Me.rbosihsvp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtosihsvd = ? WHERE doc_id=?", Me.txtosihsvd.Text, Key)
            Execute("UPDATE ASFORM1 SET cbosiexc = (." & Me.cbosiexc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosiexci = (." & Me.rbosiexci.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosiexcp = (." & Me.rbosiexcp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtosiexcd = ? WHERE doc_id=?", Me.txtosiexcd.Text, Key)
            Execute("UPDATE ASFORM1 SET cbosioth = (." & Me.cbosioth.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosiothi = (." & Me.rbosiothi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbosiothp = (." & Me.rbosiothp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtosiothd = ? WHERE doc_id=?", Me.txtosiothd.Text, Key)
            Execute("UPDATE ASFORM1 SET rbsesfy = (." & Me.rbsesfy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbsesfn = (." & Me.rbsesfn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbsesuscay = (." & Me.rbsesuscay.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbsesuscan = (." & Me.rbsesuscan.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbseconhsy = (." & Me.rbseconhsy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbseconhsn = (." & Me.rbseconhsn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbcondytry = (." & Me.rbcondytry.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbcondytrn = (." & Me.rbcondytrn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbrndasstr = (." & Me.rbrndasstr.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbrndassam = (." & Me.rbrndassam.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rblchngyes = (." & Me.rblchngyes.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rblchngno = (." & Me.rblchngno.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtlchngs = ? WHERE doc_id=?", Me.txtlchngs.Text, Key)
            Execute("UPDATE ASFORM1 SET mtxtfolup = " & dateLiteral(Me.mtxtfolup.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbptacyes = (." & Me.rbptacyes.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbptacno = (." & Me.rbptacno.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtptother = ? WHERE doc_id=?", Me.txtptother.Text, Key)
            Execute("UPDATE ASFORM1 SET rbptaayes = (." & Me.rbptaayes.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbptaano = (." & Me.rbptaano.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtptaspec = ? WHERE doc_id=?", Me.txtptaspec.Text, Key)
            Execute("UPDATE ASFORM1 SET rbpthayes = (." & Me.rbpthayes.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbpthano = (." & Me.rbpthano.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtpthaspe = ? WHERE doc_id=?", Me.txtpthaspe.Text, Key)
            Execute("UPDATE ASFORM1 SET rbptteyes = (." & Me.rbptteyes.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbptteno = (." & Me.rbptteno.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtpttespe = ? WHERE doc_id=?", Me.txtpttespe.Text, Key)
            Execute("UPDATE ASFORM1 SET rbptcyes = (." & Me.rbptcyes.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbptcno = (." & Me.rbptcno.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtptcspec = ? WHERE doc_id=?", Me.txtptcspec.Text, Key)
            Execute("UPDATE ASFORM1 SET txtptcsum = ? WHERE doc_id=?", Me.txtptcsum.Text, Key)
            Execute("UPDATE ASFORM1 SET mtxttuadte = " & dateLiteral(Me.mtxttuadte.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbtuai = (." & Me.rbtuai.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbtuap = (." & Me.rbtuap.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET mtxttgtrea = " & dateLiteral(Me.mtxttgtrea.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET mtxttglate = " & dateLiteral(Me.mtxttglate.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbtgl5i = (." & Me.rbtgl5i.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbtgl5p = (." & Me.rbtgl5p.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbtg5fui = (." & Me.rbtg5fui.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbtg5fup = (." & Me.rbtg5fup.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbtghei = (." & Me.rbtghei.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbtghep = (." & Me.rbtghep.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbtgici = (." & Me.rbtgici.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbtgicp = (." & Me.rbtgicp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbcadno = (." & Me.rbcadno.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbcadpres = (." & Me.rbcadpres.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbcaddisp = (." & Me.rbcaddisp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtcadspec = ? WHERE doc_id=?", Me.txtcadspec.Text, Key)
            Execute("UPDATE ASFORM1 SET rbcpino = (." & Me.rbcpino.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbcpiinert = (." & Me.rbcpiinert.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbcpiwf = (." & Me.rbcpiwf.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtcpispec = ? WHERE doc_id=?", Me.txtcpispec.Text, Key)
            Execute("UPDATE ASFORM1 SET rbcfdyes = (." & Me.rbcfdyes.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbcfdno = (." & Me.rbcfdno.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtcfdspec = ? WHERE doc_id=?", Me.txtcfdspec.Text, Key)
            Execute("UPDATE ASFORM1 SET rbcaiyes = (." & Me.rbcaiyes.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET rbcaino = (." & Me.rbcaino.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM1 SET txtcaispec = ? WHERE doc_id=?", Me.txtcaispec.Text, Key)
            Execute("UPDATE ASFORM1 SET txtcomment = ? WHERE doc_id=?", Me.txtcomment.Text, Key)
            Execute("UPDATE ASFORM1 SET idiagram = " & SOAnnotationChartControl1.getDiagramIndex.ToString & " WHERE doc_id=?", Key)

            Dim Output As String = SOAnnotationChartControl1.getSerializedAnnotations()
            SaveAnnotationsToFile(rsData, Output, "ASFORM1", Key, "annotation")
            Execute("UPDATE ASFORM1 SET annsummary = ? WHERE doc_id=?", SOAnnotationChartControl1.getClinicalDescriptors(), Key)
            AllAnnotationsDAL.AddDoc(Key, "ASFORM1", SOAnnotationChartControl1, True)
            Dim annotationToSave As SOAnnotationChart.AnnotationList = SOAnnotationChartControl1.getAnnotationList()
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
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtdate, shortDateFormat)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtfolup, shortDateFormat)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxttuadte, shortDateFormat)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxttgtrea, shortDateFormat)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxttglate, shortDateFormat)
        AddHandler SOAnnotationChartControl1.getSOAnnotationChartInstance().CurrentAnnotationTypeChanged, AddressOf ann_CurrentAnnotationType_Changed
        fillInstructions()
        buildRBControls()
        initDropDowns()
        loadForm()
        startOnStudyID()
    End Sub

    ''' <summary>
    ''' Fills the form from the ASFORM1 row for Key; a new document starts on the last diagram, today's
    ''' date and the study-id prefix.
    ''' </summary>
    Private Sub loadForm()
        Dim command As New ADODB.Command
        Dim CmdRst As ADODB.Recordset
        Dim Visible_id As String = ""

        If Not (g_ManagerApplication Is Nothing) _
                AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
            Visible_id = g_ManagerApplication.AllFolders.Folder.Visible_id
            txtstudyid.Text = Visible_id
        End If

        If NewDoc = True Then
            setDiagramsOnChartControl(getLastDiagramIndex(3, "ASFORM1"))
            defaultDateToToday()
            txtstudyid.Text = mdlMain.studyIDPrefix
        Else
            command.ActiveConnection = gcn_SO
            command.Parameters.Append(command.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, Key))
            command.CommandText = "select * from ASFORM1 where DOC_ID=?"
            CmdRst = command.Execute
            If Not CmdRst.EOF Then
                txtstudyid.Text = StrNull(CmdRst.Fields("studyid").Value, Visible_id)
                Dim datestring As String
                datestring = DateNull(CmdRst.Fields("mdate").Value)
                If Not String.IsNullOrEmpty(datestring) Then
                    mtxtdate.Checked = True
                    mtxtdate.Value = CDate(datestring)
                End If
                txtVisitNumber.Text = StrNull(CmdRst.Fields("visitnum").Value, "")
                ddlExaminer1.Text = CmdRst.Fields("exmnr1").Value.ToString.Trim
                rbanswy.Checked = CmdRst.Fields("rbanswy").Value
                rbanswn.Checked = CmdRst.Fields("rbanswn").Value
                rbanswna.Checked = CmdRst.Fields("rbanswna").Value
                txtansspec.Text = CmdRst.Fields("txtansspec").Value
                rbspyes.Checked = CmdRst.Fields("rbspyes").Value
                rbspno.Checked = CmdRst.Fields("rbspno").Value
                rbspna.Checked = CmdRst.Fields("rbspna").Value
                cbsppaind.Checked = CmdRst.Fields("cbsppaind").Value
                cbsplprep.Checked = CmdRst.Fields("cbsplprep").Value
                cbspirrita.Checked = CmdRst.Fields("cbspirrita").Value
                cbsppainbo.Checked = CmdRst.Fields("cbsppainbo").Value
                cbspitchin.Checked = CmdRst.Fields("cbspitchin").Value
                cbspbleedi.Checked = CmdRst.Fields("cbspbleedi").Value
                cbsppainra.Checked = CmdRst.Fields("cbsppainra").Value
                txtspother.Text = CmdRst.Fields("txtspother").Value
                rbdrnrmlye.Checked = CmdRst.Fields("rbdrnrmlye").Value
                rbdrnrmlno.Checked = CmdRst.Fields("rbdrnrmlno").Value
                rbdrnrmlna.Checked = CmdRst.Fields("rbdrnrmlna").Value
                cbdranalpa.Checked = CmdRst.Fields("cbdranalpa").Value
                cbdrindura.Checked = CmdRst.Fields("cbdrindura").Value
                cbdrwarty.Checked = CmdRst.Fields("cbdrwarty").Value
                cbdrulcer.Checked = CmdRst.Fields("cbdrulcer").Value
                cbdrgranul.Checked = CmdRst.Fields("cbdrgranul").Value
                cbdrhardma.Checked = CmdRst.Fields("cbdrhardma").Value
                cbdrthicke.Checked = CmdRst.Fields("cbdrthicke").Value
                cbdrsuspca.Checked = CmdRst.Fields("cbdrsuspca").Value
                cbdrprnor.Checked = CmdRst.Fields("cbdrprnor").Value
                txtdrdescr.Text = CmdRst.Fields("txtdrdescr").Value
                txtdrother.Text = CmdRst.Fields("txtdrother").Value
                rbinyes.Checked = CmdRst.Fields("rbinyes").Value
                rbinno.Checked = CmdRst.Fields("rbinno").Value
                rbindnc.Checked = CmdRst.Fields("rbindnc").Value
                txtinspeci.Text = CmdRst.Fields("txtinspeci").Value
                rbhrayes.Checked = CmdRst.Fields("rbhrayes").Value
                rbhrano.Checked = CmdRst.Fields("rbhrano").Value
                cbhraswell.Checked = CmdRst.Fields("cbhraswell").Value
                cbhrastool.Checked = CmdRst.Fields("cbhrastool").Value
                cbhrableed.Checked = CmdRst.Fields("cbhrableed").Value
                cbhrahemor.Checked = CmdRst.Fields("cbhrahemor").Value
                cbhrapaint.Checked = CmdRst.Fields("cbhrapaint").Value
                cbhraprola.Checked = CmdRst.Fields("cbhraprola").Value
                cbhradiffu.Checked = CmdRst.Fields("cbhradiffu").Value
                txthraothe.Text = CmdRst.Fields("txthraothe").Value
                rbosiyes.Checked = CmdRst.Fields("rbosiyes").Value
                rbosino.Checked = CmdRst.Fields("rbosino").Value
                cbosigcfbl.Checked = CmdRst.Fields("cbosigcfbl").Value
                Dim rbosigcfbl As String = StrNull(CmdRst.Fields("rbosigcfbl").Value, "")
                rbosigcfbli.Checked = (rbosigcfbl = rbosigcfbli.Text)
                rbosigcfblp.Checked = (rbosigcfbl = rbosigcfblp.Text)
                txtosigcfbl.Text = CmdRst.Fields("txtosigcfb").Value
                cbosihem.Checked = CmdRst.Fields("cbosihem").Value
                rbosihemi.Checked = CmdRst.Fields("rbosihemi").Value
                rbosihemp.Checked = CmdRst.Fields("rbosihemp").Value
                txtosihemd.Text = CmdRst.Fields("txtosihemd").Value
                cbosifis.Checked = CmdRst.Fields("cbosifis").Value
                rbosifisi.Checked = CmdRst.Fields("rbosifisi").Value
                rbosifisp.Checked = CmdRst.Fields("rbosifisp").Value
                txtosifisd.Text = CmdRst.Fields("txtosifisd").Value
                cbosifst.Checked = CmdRst.Fields("cbosifst").Value
                rbosifsti.Checked = CmdRst.Fields("rbosifsti").Value
                rbosifstp.Checked = CmdRst.Fields("rbosifstp").Value
                txtosifstd.Text = CmdRst.Fields("txtosifstd").Value
                cbosiscr.Checked = CmdRst.Fields("cbosiscr").Value
                rbosiscri.Checked = CmdRst.Fields("rbosiscri").Value
                rbosiscrp.Checked = CmdRst.Fields("rbosiscrp").Value
                txtosiscrd.Text = CmdRst.Fields("txtosiscrd").Value
                cbosihsv.Checked = CmdRst.Fields("cbosihsv").Value
                rbosihsvi.Checked = CmdRst.Fields("rbosihsvi").Value
                rbosihsvp.Checked = CmdRst.Fields("rbosihsvp").Value
                txtosihsvd.Text = CmdRst.Fields("txtosihsvd").Value
                cbosiexc.Checked = CmdRst.Fields("cbosiexc").Value
                rbosiexci.Checked = CmdRst.Fields("rbosiexci").Value
                rbosiexcp.Checked = CmdRst.Fields("rbosiexcp").Value
                txtosiexcd.Text = CmdRst.Fields("txtosiexcd").Value
                cbosioth.Checked = CmdRst.Fields("cbosioth").Value
                rbosiothi.Checked = CmdRst.Fields("rbosiothi").Value
                rbosiothp.Checked = CmdRst.Fields("rbosiothp").Value
                txtosiothd.Text = CmdRst.Fields("txtosiothd").Value
                rbsesfy.Checked = CmdRst.Fields("rbsesfy").Value
                rbsesfn.Checked = CmdRst.Fields("rbsesfn").Value
                rbsesuscay.Checked = CmdRst.Fields("rbsesuscay").Value
                rbsesuscan.Checked = CmdRst.Fields("rbsesuscan").Value
                rbseconhsy.Checked = CmdRst.Fields("rbseconhsy").Value
                rbseconhsn.Checked = CmdRst.Fields("rbseconhsn").Value
                rbcondytry.Checked = CmdRst.Fields("rbcondytry").Value
                rbcondytrn.Checked = CmdRst.Fields("rbcondytrn").Value
                rbrndasstr.Checked = CmdRst.Fields("rbrndasstr").Value
                rbrndassam.Checked = CmdRst.Fields("rbrndassam").Value
                rblchngyes.Checked = CmdRst.Fields("rblchngyes").Value
                rblchngno.Checked = CmdRst.Fields("rblchngno").Value
                txtlchngs.Text = CmdRst.Fields("txtlchngs").Value
                datestring = DateNull(CmdRst.Fields("mtxtfolup").Value)
                If Not String.IsNullOrEmpty(datestring) Then
                    mtxtfolup.Checked = True
                    mtxtfolup.Value = CDate(datestring)
                End If
                rbptacyes.Checked = CmdRst.Fields("rbptacyes").Value
                rbptacno.Checked = CmdRst.Fields("rbptacno").Value
                txtptother.Text = CmdRst.Fields("txtptother").Value
                rbptaayes.Checked = CmdRst.Fields("rbptaayes").Value
                rbptaano.Checked = CmdRst.Fields("rbptaano").Value
                txtptaspec.Text = CmdRst.Fields("txtptaspec").Value
                rbpthayes.Checked = CmdRst.Fields("rbpthayes").Value
                rbpthano.Checked = CmdRst.Fields("rbpthano").Value
                txtpthaspe.Text = CmdRst.Fields("txtpthaspe").Value
                rbptteyes.Checked = CmdRst.Fields("rbptteyes").Value
                rbptteno.Checked = CmdRst.Fields("rbptteno").Value
                txtpttespe.Text = CmdRst.Fields("txtpttespe").Value
                rbptcyes.Checked = CmdRst.Fields("rbptcyes").Value
                rbptcno.Checked = CmdRst.Fields("rbptcno").Value
                txtptcspec.Text = CmdRst.Fields("txtptcspec").Value
                txtptcsum.Text = CmdRst.Fields("txtptcsum").Value
                datestring = DateNull(CmdRst.Fields("mtxttuadte").Value)
                If Not String.IsNullOrEmpty(datestring) Then
                    mtxttuadte.Checked = True
                    mtxttuadte.Value = CDate(datestring)
                End If
                rbtuai.Checked = CmdRst.Fields("rbtuai").Value
                rbtuap.Checked = CmdRst.Fields("rbtuap").Value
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
                rbtgl5i.Checked = CmdRst.Fields("rbtgl5i").Value
                rbtgl5p.Checked = CmdRst.Fields("rbtgl5p").Value
                rbtg5fui.Checked = CmdRst.Fields("rbtg5fui").Value
                rbtg5fup.Checked = CmdRst.Fields("rbtg5fup").Value
                rbtghei.Checked = CmdRst.Fields("rbtghei").Value
                rbtghep.Checked = CmdRst.Fields("rbtghep").Value
                rbtgici.Checked = CmdRst.Fields("rbtgici").Value
                rbtgicp.Checked = CmdRst.Fields("rbtgicp").Value
                rbcadno.Checked = CmdRst.Fields("rbcadno").Value
                rbcadpres.Checked = CmdRst.Fields("rbcadpres").Value
                rbcaddisp.Checked = CmdRst.Fields("rbcaddisp").Value
                txtcadspec.Text = CmdRst.Fields("txtcadspec").Value
                rbcpino.Checked = CmdRst.Fields("rbcpino").Value
                rbcpiinert.Checked = CmdRst.Fields("rbcpiinert").Value
                rbcpiwf.Checked = CmdRst.Fields("rbcpiwf").Value
                txtcpispec.Text = CmdRst.Fields("txtcpispec").Value
                rbcfdyes.Checked = CmdRst.Fields("rbcfdyes").Value
                rbcfdno.Checked = CmdRst.Fields("rbcfdno").Value
                txtcfdspec.Text = CmdRst.Fields("txtcfdspec").Value
                rbcaiyes.Checked = CmdRst.Fields("rbcaiyes").Value
                rbcaino.Checked = CmdRst.Fields("rbcaino").Value
                txtcaispec.Text = CmdRst.Fields("txtcaispec").Value
                txtcomment.Text = CmdRst.Fields("txtcomment").Value
                Dim dgindex As Integer = StrNull(CmdRst.Fields("idiagram").Value, "3").ToString.Trim
                setDiagramsOnChartControl(dgindex)
                Dim serilizedAnnotations As soa2Info
                serilizedAnnotations = LoadAndFixAnnotationsFromDBToFile(CmdRst, "ASFORM1", Key, "annotation")
                SOAnnotationChartControl1.setSerializedAnnotations(serilizedAnnotations.JSONAnnotations, False, False)
                SOAnnotationChartControl1.setCytologyFields(AllAnnotationsDAL.getCytologyFields(Key))
            Else
                MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
                Me.Close()
            End If
        End If
    End Sub

End Class
