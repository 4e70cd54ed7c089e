Partial Public Class frmASFORM6MTA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The date picker, radio-button links and examiner list are set up before loadForm writes
    ''' values into them.
    ''' </summary>
    Private Sub frmASFORM6MTA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AlnoRix.SizePositionRetainer.loadSizePosition(Me)
        ' The picker is prepared here because loadForm later sets its Checked and Value, either to
        ' today's date for a new document or to the stored mdate.
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtdate, shortDateFormat)
        buildRBControls()
        initDropDowns()
        ' loadForm runs last. For an existing document whose row is missing, it closes the form
        ' from inside this Load handler.
        loadForm()
    End Sub

    Private Sub initDropDowns()
        ' The lookup returns one string with its entries separated by line feeds, and every piece
        ' becomes an item, including an empty one after a trailing line feed. The F2 handler in
        ' ddlExaminer_KeyUp clears this list and refills it from the same lookup.
        For Each item As String In g_ManagerApplication.lookups.getValuesList("ASFORM.Examiner", "", False).Split(ControlChars.Lf)
            ddlExaminer1.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Fills the form from the ASFORM6MTA row of Key (its columns as UpdateDoc writes them). A new
    ''' document starts on the study-id prefix, today's date and the diagram last used; a row that
    ''' cannot be found closes the form.
    ''' </summary>
    Private Sub loadForm()
        ' The open folder's Visible_id is the fallback passed to StrNull for a null studyid
        ' column. Without a manager application or an open folder, the fallback stays empty.
        Dim visibleId As String = ""
        If g_ManagerApplication IsNot Nothing AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
            visibleId = g_ManagerApplication.AllFolders.Folder.Visible_id
        End If
        ' A new document returns before the query, so a row is looked up only for an existing
        ' document and nothing is read from the table here.
        If NewDoc Then
            ' 3 is passed as the fallback argument, the same default used below for a stored row
            ' whose idiagram is null.
            setDiagramsOnChartControl(getLastDiagramIndex(3, "ASFORM6MTA"))
            defaultDateToToday()
            txtstudyid.Text = studyIDPrefix
            Return
        End If

        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = gcn_SO
        cmd.CommandText = "select * from ASFORM6MTA where DOC_ID=?"
        ' Key goes in as a 24-character adChar parameter rather than as SQL text. The recordset
        ' from Execute is only read here, and it stays open until the last column has been copied.
        cmd.Parameters.Append(cmd.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, Key))
        Dim rs As ADODB.Recordset = cmd.Execute()
        ' With no row for Key, the form shows the message and closes instead of opening blank, and
        ' nothing below runs.
        If rs.EOF Then
            MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
            Me.Close()
            rs.Close()
            Return
        End If

        txtstudyid.Text = StrNull(rs.Fields("studyid").Value, visibleId)
        ' DateNull hands back the stored date as text, and CDate turns it back into a Date for the
        ' picker.
        Dim mdate As String = DateNull(rs.Fields("mdate").Value)
        ' An empty mdate leaves the picker unchecked, so it shows no date.
        If Not String.IsNullOrEmpty(mdate) Then
            mtxtdate.Checked = True
            mtxtdate.Value = CDate(mdate)
        End If
        ' A null visitnum comes back as the empty fallback, so the box is left blank.
        txtVisitNumber.Text = StrNull(rs.Fields("visitnum").Value, "")
        ' From here each column is assigned straight to Checked or Text, using Visual Basic's
        ' conversion of the field value to Boolean or String.
        rbrtnhsily.Checked = rs.Fields("rbrtnhsily").Value
        rbrtnhsiln.Checked = rs.Fields("rbrtnhsiln").Value
        txtrtnhsil.Text = rs.Fields("txtrtnhsil").Value
        rbrtyhsily.Checked = rs.Fields("rbrtyhsily").Value
        rbrtyhsiln.Checked = rs.Fields("rbrtyhsiln").Value
        rbrhpvvy.Checked = rs.Fields("rbrhpvvy").Value
        rbrhpvvn.Checked = rs.Fields("rbrhpvvn").Value
        rbanswaby.Checked = rs.Fields("rbanswaby").Value
        rbanswabn.Checked = rs.Fields("rbanswabn").Value
        txtanswab.Text = rs.Fields("txtanswab").Value
        rbaspy.Checked = rs.Fields("rbaspy").Value
        rbaspn.Checked = rs.Fields("rbaspn").Value
        rbaspna.Checked = rs.Fields("rbaspna").Value
        chasppord.Checked = rs.Fields("chasppord").Value
        chaspitch.Checked = rs.Fields("chaspitch").Value
        chasplure.Checked = rs.Fields("chasplure").Value
        chasppdras.Checked = rs.Fields("chasppdras").Value
        chaspirrit.Checked = rs.Fields("chaspirrit").Value
        chaspbleed.Checked = rs.Fields("chaspbleed").Value
        chasppdbm.Checked = rs.Fields("chasppdbm").Value
        chaspother.Checked = rs.Fields("chaspother").Value
        txtaspoth.Text = rs.Fields("txtaspoth").Value
        rbdny.Checked = rs.Fields("rbdny").Value
        rbdnn.Checked = rs.Fields("rbdnn").Value
        rbdnna.Checked = rs.Fields("rbdnna").Value
        chdnap.Checked = rs.Fields("chdnap").Value
        chdnwn.Checked = rs.Fields("chdnwn").Value
        chdnthick.Checked = rs.Fields("chdnthick").Value
        chdnfpod.Checked = rs.Fields("chdnfpod").Value
        chdnindur.Checked = rs.Fields("chdnindur").Value
        chdnulcfis.Checked = rs.Fields("chdnulcfis").Value
        chdnsfc.Checked = rs.Fields("chdnsfc").Value
        chdnother.Checked = rs.Fields("chdnother").Value
        chdngran.Checked = rs.Fields("chdngran").Value
        chdnhm.Checked = rs.Fields("chdnhm").Value
        chdnpabn.Checked = rs.Fields("chdnpabn").Value
        txtdnfpod.Text = rs.Fields("txtdnfpod").Value
        txtdnother.Text = rs.Fields("txtdnother").Value
        rbinny.Checked = rs.Fields("rbinny").Value
        rbinnn.Checked = rs.Fields("rbinnn").Value
        rbinndnc.Checked = rs.Fields("rbinndnc").Value
        txtinnoth.Text = rs.Fields("txtinnoth").Value
        rbhrapy.Checked = rs.Fields("rbhrapy").Value
        rbhrapn.Checked = rs.Fields("rbhrapn").Value
        rbhraay.Checked = rs.Fields("rbhraay").Value
        rbhraan.Checked = rs.Fields("rbhraan").Value
        cbhraasw.Checked = rs.Fields("cbhraasw").Value
        cbhraadif.Checked = rs.Fields("cbhraadif").Value
        cbhraaputt.Checked = rs.Fields("cbhraaputt").Value
        cbhraapro.Checked = rs.Fields("cbhraapro").Value
        cbhraahem.Checked = rs.Fields("cbhraahem").Value
        cbhraasto.Checked = rs.Fields("cbhraasto").Value
        cbhraable.Checked = rs.Fields("cbhraable").Value
        cbhraaoth.Checked = rs.Fields("cbhraaoth").Value
        txthraaoth.Text = rs.Fields("txthraaoth").Value
        rbosfy.Checked = rs.Fields("rbosfy").Value
        rbosfn.Checked = rs.Fields("rbosfn").Value
        chosfble.Checked = rs.Fields("chosfble").Value
        rbosfblei.Checked = rs.Fields("rbosfblei").Value
        rbosfblep.Checked = rs.Fields("rbosfblep").Value
        txtosfble.Text = rs.Fields("txtosfble").Value
        chosfinf.Checked = rs.Fields("chosfinf").Value
        rbosfinfi.Checked = rs.Fields("rbosfinfi").Value
        rbosfinfp.Checked = rs.Fields("rbosfinfp").Value
        txtosfinf.Text = rs.Fields("txtosfinf").Value
        chosfhem.Checked = rs.Fields("chosfhem").Value
        rbosfhemi.Checked = rs.Fields("rbosfhemi").Value
        rbosfhemp.Checked = rs.Fields("rbosfhemp").Value
        txtosfhem.Text = rs.Fields("txtosfhem").Value
        chosffi.Checked = rs.Fields("chosffi").Value
        rbosffii.Checked = rs.Fields("rbosffii").Value
        rbosffip.Checked = rs.Fields("rbosffip").Value
        txtosffi.Text = rs.Fields("txtosffi").Value
        chosffis.Checked = rs.Fields("chosffis").Value
        rbosffisi.Checked = rs.Fields("rbosffisi").Value
        rbosffisp.Checked = rs.Fields("rbosffisp").Value
        txtosffis.Text = rs.Fields("txtosffis").Value
        chosfsc.Checked = rs.Fields("chosfsc").Value
        rbosfsci.Checked = rs.Fields("rbosfsci").Value
        rbosfscp.Checked = rs.Fields("rbosfscp").Value
        txtosfsc.Text = rs.Fields("txtosfsc").Value
        chosfhsv.Checked = rs.Fields("chosfhsv").Value
        rbosfhsvi.Checked = rs.Fields("rbosfhsvi").Value
        rbosfhsvp.Checked = rs.Fields("rbosfhsvp").Value
        txtosfhsv.Text = rs.Fields("txtosfhsv").Value
        chosfexc.Checked = rs.Fields("chosfexc").Value
        rbosfexci.Checked = rs.Fields("rbosfexci").Value
        rbosfexcp.Checked = rs.Fields("rbosfexcp").Value
        txtosfexc.Text = rs.Fields("txtosfexc").Value
        chosfoth.Checked = rs.Fields("chosfoth").Value
        rbosfothi.Checked = rs.Fields("rbosfothi").Value
        rbosfothp.Checked = rs.Fields("rbosfothp").Value
        txtosfoth.Text = rs.Fields("txtosfoth").Value
        rbcssfcy.Checked = rs.Fields("rbcssfcy").Value
        rbcssfcn.Checked = rs.Fields("rbcssfcn").Value
        rbcsbpy.Checked = rs.Fields("rbcsbpy").Value
        rbcsbpn.Checked = rs.Fields("rbcsbpn").Value
        rbcsbpna.Checked = rs.Fields("rbcsbpna").Value
        rbcsphsily.Checked = rs.Fields("rbcsphsily").Value
        rbcsphsiln.Checked = rs.Fields("rbcsphsiln").Value
        rbcsnhsily.Checked = rs.Fields("rbcsnhsily").Value
        rbcsnhsiln.Checked = rs.Fields("rbcsnhsiln").Value
        rbpiy.Checked = rs.Fields("rbpiy").Value
        rbpin.Checked = rs.Fields("rbpin").Value
        txtpiwhy.Text = rs.Fields("txtpiwhy").Value
        rbcondy.Checked = rs.Fields("rbcondy").Value
        rbcondn.Checked = rs.Fields("rbcondn").Value
        rbpaacy.Checked = rs.Fields("rbpaacy").Value
        rbpaacn.Checked = rs.Fields("rbpaacn").Value
        txtpaac.Text = rs.Fields("txtpaac").Value
        rbpaaay.Checked = rs.Fields("rbpaaay").Value
        rbpaaan.Checked = rs.Fields("rbpaaan").Value
        txtpaaa.Text = rs.Fields("txtpaaa").Value
        rbpahay.Checked = rs.Fields("rbpahay").Value
        rbpahan.Checked = rs.Fields("rbpahan").Value
        txtpaha.Text = rs.Fields("txtpaha").Value
        rbpaty.Checked = rs.Fields("rbpaty").Value
        rbpatn.Checked = rs.Fields("rbpatn").Value
        txtpat.Text = rs.Fields("txtpat").Value
        rbpacy.Checked = rs.Fields("rbpacy").Value
        rbpacn.Checked = rs.Fields("rbpacn").Value
        txtpac.Text = rs.Fields("txtpac").Value
        rbpaaby.Checked = rs.Fields("rbpaaby").Value
        rbpaabn.Checked = rs.Fields("rbpaabn").Value
        txtpaab.Text = rs.Fields("txtpaab").Value
        txtpasum.Text = rs.Fields("txtpasum").Value
        ' ToString turns a DBNull examiner into an empty string, and Trim drops any padding spaces
        ' the column holds.
        ddlExaminer1.Text = rs.Fields("exmnr1").Value.ToString.Trim
        ' The annotations go onto the diagram set stored with the record (3 when there is none).
        setDiagramsOnChartControl(CInt(StrNull(rs.Fields("idiagram").Value, "3")))
        ' The diagrams are set on the line above first, so these annotations load onto the stored
        ' diagram set. Only the JSONAnnotations text of the loaded result is handed to the chart.
        SOAnnotationChartControl1.setSerializedAnnotations(LoadAndFixAnnotationsFromDBToFile(rs, "ASFORM6MTA", Key, "annotation").JSONAnnotations, False, False)
        ' Cytology fields come from AllAnnotationsDAL by Key rather than from this row.
        ' btnLesions_Click later copies them from this chart into the lesion dialog.
        SOAnnotationChartControl1.setCytologyFields(AllAnnotationsDAL.getCytologyFields(Key))
        ' The recordset is closed only after every column and the annotations have been read from
        ' it.
        rs.Close()
    End Sub

    ''' <summary>
    ''' How many characters to take from position i: 100, or what is left when that is less. For a
    ''' length of 250, i = 200 gives 50.
    ''' </summary>
    Private Function determineIncrementAmount(ByVal i As Integer, ByVal stringLength As Integer)
        ' The test is strict. With exactly 100 characters left, for example length 300 and i =
        ' 200, it fails, and the second return gives the same 100.
        If stringLength - i > 100 Then
            Return 100
        End If
        Return stringLength - i
    End Function

    ''' <summary>
    ''' Offers to keep the chart image as a "Summary Image" document of the open folder, a JPG named
    ''' from the time that no file there has yet. The image is disposed on every path.
    ''' </summary>
    Public Sub AddNewImage(ByVal image As Image)
        ' Without an open folder no prompt appears and no document is added. Answering No likewise
        ' leaves the folder unchanged.
        If g_ManagerApplication.AllFolders.Folder.IsOpen Then
            If MessageBox.Show("Save Summary Image?", "Summary Image", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' The IMAGE document is added before the path is built because the path starts
                ' from its abslocation.
                Dim doc As Object = g_ManagerApplication.AllFolders.Folder.Documents.Add("", "IMAGE", "", "")
                Dim path As String
                Do
                    ' The six-digit yyMMdd text is read as a number and written in hex, then the
                    ' current millisecond is appended in hex without padding; millisecond 255
                    ' gives FF and 10 gives A. When that file already exists the name is rebuilt,
                    ' and within one day only the millisecond part can change, so the loop repeats
                    ' until it reaches an unused value.
                    path = doc.abslocation & Hex(CLng(Format(Now, "yyMMdd"))) & Hex(Date.Now.Millisecond)
                Loop While IO.File.Exists(path & ".jpg")
                ' The image is written to the same path the loop tested, with .jpg appended.
                image.Save(path & ".jpg", Imaging.ImageFormat.Jpeg)
                ' The source text ties the image document back to this form's Key.
                doc.source = "ASFORM6MTA Doc ID: " & Key
                doc.Type = "IMAGE"
                ' Only the file name: the folder comes from the document.
                doc.Location = New IO.FileInfo(path & ".jpg").Name
                doc.Descript = "Summary Image"
                ' Flush runs once, after source, type, location and description have all been set.
                doc.Flush()
            End If
        End If
        image.Dispose()
    End Sub
End Class
