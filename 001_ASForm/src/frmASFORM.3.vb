Partial Public Class frmASFORM
    Inherits System.Windows.Forms.Form

#Region "Document Interface functions"
    ''' <summary>
    ''' This function creates the history record.
    ''' </summary>
    ''' <returns>
    ''' Function return True or False. If True that create history record successful.
    ''' Else show the Exception and then return False.
    ''' </returns>
    ''' <remarks></remarks>
    Public Function AddDoc() As Boolean
        Dim rs As New ADODB.Recordset
        Dim g_Folder
        Dim dst
        Dim obj

        ' OrElse stops before AllFolders is read when there is no manager application.
        If g_ManagerApplication Is Nothing OrElse g_ManagerApplication.AllFolders.Folder.IsOpen = False Then
            'Folder wasn't loaded correctly
            Return (False)
        End If

        g_Folder = g_ManagerApplication.AllFolders.Folder

        'Add the document to the database.
        dst = g_Folder.documents
        obj = dst.Add(Key, thisDocType, "", thisDocName)


        If obj Is Nothing Then
            'No document was created.
        Else
            '----------------------------------
            'Add History record
            obj.flush()
            ' Here you can add information to the object associating it with this form instance.
            Try
                ' The cursor location is set on the shared connection, so it stays in effect for
                ' every later recordset opened on it.
                gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                ' Option 2 is adCmdTable, so "ASFORM" is opened as a whole table and the new row
                ' is appended to it.
                rs.Open("ASFORM", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, 2)
                rs.AddNew()
                rs.Fields("FLD_ID").Value = obj.fld_id
                ' UpdateDoc finds this row again by DOC_ID, so it must hold the same Key the
                ' document was added with.
                rs.Fields("DOC_ID").Value = Key

                rs.Update()
                ' Update the HISTORY record with appropriate information.
                UpdateDoc(rs)

            Catch ex As Exception
                MsgBox(ex.ToString)
                Return False
            End Try
        End If
        Return True

    End Function


    Public Function UpdateDoc() As Boolean
        ' Single quotes in Key are doubled so it fits inside the SQL literal, e.g. A'B becomes
        ' A''B.
        Dim SQL As String = "select * from ASFORM where DOC_ID='" & Replace(Key, "'", "''") & "'"

        Dim rs As New ADODB.Recordset

        Try
            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rs.Open(SQL, gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                Return UpdateDoc(rs)
            Else
                MsgBox("Cannot update")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Saves the form into its ASFORM row, one statement per column keyed on doc_id = Key, as the
    ''' other visit forms do: logicals as (.T.)/(.F.), dates through getUpdateDateString, text through
    ''' safeUpdateRecord's parameters. The controls this form shares with the HRA exam form
    ''' (frmASGenHRA) keep that form's column names, and a radio group keeps the text of its checked
    ''' button. Then the annotations, their summary and the Summary Image. An exception is shown and
    ''' gives False.
    ''' </summary>
    Public Function UpdateDoc(ByVal rsData As ADODB.RecordsetClass) As Boolean
        Try
            setLastDiagramIndex(SOAnnotationChartControl1.getDiagramIndex(), "ASFORM")
            RBController.clearDisabledFields(Me.Controls)

            Dim SQL As String
            SQL = "UPDATE ASFORM SET changedate=DATE(" & Now.Year.ToString & "," & Now.Month.ToString & "," & Now.Day.ToString & ") WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET changetime=[" & Now.ToString("HH:mm:ss") & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET createdttm=DATETIME(" & Now.Year.ToString & "," & Now.Month.ToString & "," & Now.Day.ToString & "," & Now.Hour.ToString & "," & Now.Minute.ToString & "," & Now.Second.ToString & ") WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "studyid", .Value = Me.txtstudyid.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            SQL = "UPDATE ASFORM SET visitnum = " & If(String.IsNullOrEmpty(txtVisitNumber.Text), "0", Val(txtVisitNumber.Text).ToString(Globalization.CultureInfo.InvariantCulture)) & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET mdate = " + getUpdateDateString(Me.mtxtdate.Text, Key, False)
            gcn_SO.Execute(SQL)
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "exmnr1", .Value = Me.ddlExaminer1.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "answ", .Value = checkedText(rbanswy, rbanswn), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "ansspec", .Value = Me.txtansspec.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "asp", .Value = checkedText(rbaspyes, rbaspno, rbaspna), .Type = ADODB.DataTypeEnum.adLongVarChar})
            SQL = "UPDATE ASFORM SET asppainord = (." & Me.cbasppainord.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET asplumprep = (." & Me.cbasplumprep.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET aspirritat = (." & Me.cbaspirritat.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET asppainbow = (." & Me.cbasppainbow.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET aspitching = (." & Me.cbaspitching.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET aspbleedin = (." & Me.cbaspbleedin.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET asppainras = (." & Me.cbasppainras.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "aspother", .Value = Me.txtaspother.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "respros", .Value = checkedText(rbresprosnor, rbresprosina, rbresprosabn, rbresprosabs), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "resprosspe", .Value = Me.txtresprosspe.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "darenrml", .Value = checkedText(rbdarenrmlye, rbdarenrmlno, rbdarenrmlna), .Type = ADODB.DataTypeEnum.adLongVarChar})
            SQL = "UPDATE ASFORM SET dareanalpa = (." & Me.cbdareanalpa.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET dareindura = (." & Me.cbdareindura.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET darewarty = (." & Me.cbdarewarty.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET dareulcer = (." & Me.cbdareulcer.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET daregranul = (." & Me.cbdaregranul.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET darehardma = (." & Me.cbdarehardma.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET darethicke = (." & Me.cbdarethicke.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET daresuspca = (." & Me.cbdaresuspca.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "daredescri", .Value = Me.txtdaredescri.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "dareother", .Value = Me.txtdareother.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "ingnn", .Value = checkedText(rbingnnyes, rbingnnno, rbingnndnc), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "ingnnspeci", .Value = Me.txtingnnspeci.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "hraad", .Value = checkedText(rbhraadyes, rbhraadno), .Type = ADODB.DataTypeEnum.adLongVarChar})
            SQL = "UPDATE ASFORM SET hraadswell = (." & Me.cbhraadswell.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET hraadstool = (." & Me.cbhraadstool.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET hraadbleed = (." & Me.cbhraadbleed.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET hraadhemor = (." & Me.cbhraadhemor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET hraadpaint = (." & Me.cbhraadpaint.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET hraadprola = (." & Me.cbhraadprola.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            SQL = "UPDATE ASFORM SET hraaddiffu = (." & Me.cbhraaddiffu.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "hraadother", .Value = Me.txthraadother.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcf", .Value = checkedText(rbosigcfyes, rbosigcfno), .Type = ADODB.DataTypeEnum.adLongVarChar})
            SQL = "UPDATE ASFORM SET cbosigcfbl = (." & Me.cbosigcfbl.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "rbosigcfbl", .Value = checkedText(rbosigcfbli, rbosigcfblp), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "txtosigcfb", .Value = Me.txtosigcfbl.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            SQL = "UPDATE ASFORM SET osigcfhem = (." & Me.cbosigcfhem.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcfhemq", .Value = checkedText(rbosigcfhemi, rbosigcfhemp), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcfhemd", .Value = Me.txtosigcfhemd.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            SQL = "UPDATE ASFORM SET osigcffis = (." & Me.cbosigcffis.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcffisq", .Value = checkedText(rbosigcffisi, rbosigcffisp), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcffisd", .Value = Me.txtosigcffisd.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            SQL = "UPDATE ASFORM SET osigcffst = (." & Me.cbosigcffst.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcffstq", .Value = checkedText(rbosigcffsti, rbosigcffstp), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcffstd", .Value = Me.txtosigcffstd.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            SQL = "UPDATE ASFORM SET osigcfscr = (." & Me.cbosigcfscr.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcfscrq", .Value = checkedText(rbosigcfscri, rbosigcfscrp), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcfscrd", .Value = Me.txtosigcfscrd.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            SQL = "UPDATE ASFORM SET osigcfhsv = (." & Me.cbosigcfhsv.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcfhsvq", .Value = checkedText(rbosigcfhsvi, rbosigcfhsvp), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcfhsvd", .Value = Me.txtosigcfhsvd.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            SQL = "UPDATE ASFORM SET osigcfexc = (." & Me.cbosigcfexc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcfexcq", .Value = checkedText(rbosigcfexci, rbosigcfexcp), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcfexcd", .Value = Me.txtosigcfexcd.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            SQL = "UPDATE ASFORM SET osigcfoth = (." & Me.cbosigcfoth.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcfothq", .Value = checkedText(rbosigcfothi, rbosigcfothp), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "osigcfothd", .Value = Me.txtosigcfothd.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "csse5year", .Value = checkedText(rbcsse5yeary, rbcsse5yearn), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "cssesusca", .Value = checkedText(rbcssesuscay, rbcssesuscan), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "cssepoths", .Value = checkedText(rbcssepothsy, rbcssepothsn), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "csseabltr", .Value = checkedText(rbcsseabltry, rbcsseabltrn), .Type = ADODB.DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASFORM", Key, New record With {.Field = "comments", .Value = Me.txtcomments.Text, .Type = ADODB.DataTypeEnum.adLongVarChar})
            SQL = "UPDATE ASFORM SET idiagram = " & SOAnnotationChartControl1.getDiagramIndex.ToString & " WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(SQL)

            Dim Output As String = SOAnnotationChartControl1.getSerializedAnnotations()
            SaveAnnotationsToFile(rsData, Output, "ASFORM", Key, "annotation")
            ' The summary is rebuilt in pieces of at most 100 characters.
            Dim strAnnSummary As String = SOAnnotationChartControl1.getClinicalDescriptors()
            SQL = "UPDATE ASFORM SET annsummary = '' WHERE doc_id=[" + Key + "]"
            gcn_SO.Execute(SQL)
            Dim pos As Integer = 0
            Do While pos < strAnnSummary.Length
                Dim incrementAmount As Integer = CInt(determineIncrementAmount(pos, strAnnSummary.Length))
                SQL = "UPDATE ASFORM SET annsummary=annsummary+[" + sanitize(strAnnSummary.Substring(pos, incrementAmount)) + "] WHERE doc_id=[" + Key + "]"
                gcn_SO.Execute(SQL)
                pos = pos + incrementAmount
            Loop
            AllAnnotationsDAL.AddDoc(Key, "ASFORM", SOAnnotationChartControl1, True)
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

    ''' <summary>The text of the checked button of a radio group; "" when none is checked.</summary>
    Private Function checkedText(ByVal ParamArray group() As RadioButton) As String
        For Each rb As RadioButton In group
            If rb.Checked Then Return rb.Text
        Next
        Return ""
    End Function

    ''' <summary>Checks the button of a radio group whose text was stored.</summary>
    Private Sub checkByText(ByVal value As Object, ByVal ParamArray group() As RadioButton)
        For Each rb As RadioButton In group
            If rb.Text = StrNull(value, "") Then rb.Checked = True
        Next
    End Sub

#End Region

End Class
