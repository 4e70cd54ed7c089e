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
        ' The recordset is opened inside the Try and closed in Finally, so a failure while writing
        ' the row does not leave it open.
        Dim rs As New ADODB.Recordset
        ' Declared without a type, folder, dst and obj are Object, so the calls made on them are
        ' bound at run time and a misspelled member fails only when that line runs.
        Dim folder
        Dim dst
        Dim obj

        ' OrElse stops before AllFolders is read when there is no manager application.
        If g_ManagerApplication Is Nothing OrElse g_ManagerApplication.AllFolders.Folder.IsOpen = False Then
            'Folder wasn't loaded correctly
            Return (False)
        End If

        ' The folder is read only after the check above has confirmed that it is open.
        folder = g_ManagerApplication.AllFolders.Folder

        'Add the document to the database.
        dst = folder.documents
        ' dst.Add receives the form's Key together with thisDocType and thisDocName, which
        ' Variation sets for the screening and exam layouts.
        obj = dst.Add(Key, thisDocType, "", thisDocName)


        ' A Nothing result ends AddDoc with False before any ASFORM row is written.
        If obj Is Nothing Then
            'No document was created.
            Return False
        Else
            '----------------------------------
            'Add History record
            obj.flush()
            ' Here you can add information to the object associating it with this form instance.
            Try
                ' The cursor location is set on the shared connection, so it stays in effect for
                ' every later recordset opened on it.
                gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                ' "ASFORM" is opened as a whole table and the new row is appended to it.
                rs.Open("ASFORM", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
                ' AddNew starts a row in the client-side recordset, and nothing reaches the table
                ' until Update.
                rs.AddNew()
                ' fld_id is read from the document after flush(), and it links this row to that
                ' document.
                rs.Fields("FLD_ID").Value = obj.fld_id
                ' UpdateDoc finds this row again by DOC_ID, so it must hold the same Key the
                ' document was added with.
                rs.Fields("DOC_ID").Value = Key

                ' Update writes the row first, so the UPDATE statements in UpdateDoc(rs), which
                ' are keyed on doc_id, find a row to change.
                rs.Update()
                ' Update the HISTORY record with appropriate information.
                If Not UpdateDoc(rs) Then Return False

            Catch ex As Exception
                ' Any error from opening, adding or filling the row is shown here, and AddDoc
                ' returns False.
                MsgBox(ex.ToString)
                Return False
            Finally
                ' Finally also runs after the Return statements inside the Try, so the recordset
                ' is closed on success, on a failed UpdateDoc and on an exception.
                If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            End Try
        End If
        ' This is reached only when the document was created and its row was written and filled
        ' without error.
        Return True

    End Function


    ''' <summary>
    ''' This is the path for an existing document: it finds the row that AddDoc wrote for Key and
    ''' hands the open recordset to the overload below.
    ''' </summary>
    Public Function UpdateDoc() As Boolean
        ' Single quotes in Key are doubled so it fits inside the SQL literal, e.g. A'B becomes
        ' A''B.
        Dim SQL As String = "select * from ASFORM where DOC_ID='" & Replace(Key, "'", "''") & "'"

        Dim rs As New ADODB.Recordset

        Try
            ' The client-side cursor is set on the shared connection before opening, the same as
            ' in AddDoc.
            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            ' The query returns every column of each row whose DOC_ID equals Key, opened with a
            ' keyset cursor and optimistic locking.
            rs.Open(SQL, gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' EOF straight after opening means that no ASFORM row has this Key.
            If rs.EOF = False Then
                ' The overload's result is returned as it is, and Finally still closes rs after
                ' the return.
                Return UpdateDoc(rs)
            Else
                ' When the row is missing, nothing is written and the user sees this message.
                MsgBox("Cannot update")
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        Finally
            If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Saves the form into its ASFORM row, one statement per column keyed on doc_id = Key, as the
    ''' other visit forms do: logicals as (.T.)/(.F.), dates as literals, text and the key as
    ''' parameters. The controls this form shares with the HRA exam form
    ''' (frmASGenHRA) keep that form's column names, and a radio group keeps the text of its checked
    ''' button. Then the annotations, their summary and the Summary Image. An exception is shown and
    ''' gives False.
    ''' </summary>
    Public Function UpdateDoc(ByVal rsData As ADODB.RecordsetClass) As Boolean
        Try
            setLastDiagramIndex(SOAnnotationChartControl1.getDiagramIndex(), "ASFORM")
            ' This runs before any control value is read, so the values saved below are the ones
            ' left after clearDisabledFields has gone over the form's controls.
            RBController.clearDisabledFields(Me.Controls)

            ' A single Now value feeds changedate, changetime and createdttm, so the three agree
            ' even when the save crosses a second boundary.
            Dim stamp As Date = Now
            ' The date is assembled from its numeric year, month and day parts, so the SQL text
            ' does not depend on the locale's date format.
            Execute("UPDATE ASFORM SET changedate=DATE(" & stamp.Year.ToString & "," & stamp.Month.ToString & "," & stamp.Day.ToString & ") WHERE doc_id=?", Key)
            ' "HH" is the 24-hour clock, so 2:05:09 PM is stored as 14:05:09.
            Execute("UPDATE ASFORM SET changetime=? WHERE doc_id=?", stamp.ToString("HH:mm:ss"), Key)
            ' createdttm is written only while NewDoc is True, so saving an existing document
            ' again keeps its creation time.
            If NewDoc Then Execute("UPDATE ASFORM SET createdttm=DATETIME(" & stamp.Year.ToString & "," & stamp.Month.ToString & "," & stamp.Day.ToString & "," & stamp.Hour.ToString & "," & stamp.Minute.ToString & "," & stamp.Second.ToString & ") WHERE doc_id=?", Key)
            ' Free text is passed as a parameter, so quotes in it need no doubling, unlike Key in
            ' the query that UpdateDoc() builds.
            Execute("UPDATE ASFORM SET studyid = ? WHERE doc_id=?", Me.txtstudyid.Text, Key)
            ' An empty box stores 0; otherwise Val reads the leading number, so "12" gives 12, and
            ' InvariantCulture keeps a point rather than a comma as the decimal mark in the SQL.
            Execute("UPDATE ASFORM SET visitnum = " & If(String.IsNullOrEmpty(txtVisitNumber.Text), "0", Val(txtVisitNumber.Text).ToString(Globalization.CultureInfo.InvariantCulture)) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET mdate = " & dateLiteral(Me.mtxtdate.Text, False) & " WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET exmnr1 = ? WHERE doc_id=?", Me.ddlExaminer1.Text, Key)
            ' checkedText stores the Text of the checked button, or "" when none is checked, so
            ' changing a button's Text changes the saved value and what checkByText can match on
            ' load.
            Execute("UPDATE ASFORM SET answ = ? WHERE doc_id=?", checkedText(rbanswy, rbanswn), Key)
            Execute("UPDATE ASFORM SET ansspec = ? WHERE doc_id=?", Me.txtansspec.Text, Key)
            Execute("UPDATE ASFORM SET asp = ? WHERE doc_id=?", checkedText(rbaspyes, rbaspno, rbaspna), Key)
            ' Checked.ToString gives "True" or "False", and its first letter builds the literal,
            ' so a ticked box becomes (.T.) and an empty one (.F.).
            Execute("UPDATE ASFORM SET asppainord = (." & Me.cbasppainord.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET asplumprep = (." & Me.cbasplumprep.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET aspirritat = (." & Me.cbaspirritat.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET asppainbow = (." & Me.cbasppainbow.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET aspitching = (." & Me.cbaspitching.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET aspbleedin = (." & Me.cbaspbleedin.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET asppainras = (." & Me.cbasppainras.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET aspother = ? WHERE doc_id=?", Me.txtaspother.Text, Key)
            ' With four buttons in the group, the first checked one in argument order is the one
            ' saved.
            Execute("UPDATE ASFORM SET respros = ? WHERE doc_id=?", checkedText(rbresprosnor, rbresprosina, rbresprosabn, rbresprosabs), Key)
            Execute("UPDATE ASFORM SET resprosspe = ? WHERE doc_id=?", Me.txtresprosspe.Text, Key)
            Execute("UPDATE ASFORM SET darenrml = ? WHERE doc_id=?", checkedText(rbdarenrmlye, rbdarenrmlno, rbdarenrmlna), Key)
            Execute("UPDATE ASFORM SET dareanalpa = (." & Me.cbdareanalpa.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET dareindura = (." & Me.cbdareindura.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET darewarty = (." & Me.cbdarewarty.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET dareulcer = (." & Me.cbdareulcer.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET daregranul = (." & Me.cbdaregranul.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET darehardma = (." & Me.cbdarehardma.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET darethicke = (." & Me.cbdarethicke.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET daresuspca = (." & Me.cbdaresuspca.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET daredescri = ? WHERE doc_id=?", Me.txtdaredescri.Text, Key)
            Execute("UPDATE ASFORM SET dareother = ? WHERE doc_id=?", Me.txtdareother.Text, Key)
            Execute("UPDATE ASFORM SET ingnn = ? WHERE doc_id=?", checkedText(rbingnnyes, rbingnnno, rbingnndnc), Key)
            Execute("UPDATE ASFORM SET ingnnspeci = ? WHERE doc_id=?", Me.txtingnnspeci.Text, Key)
            Execute("UPDATE ASFORM SET hraad = ? WHERE doc_id=?", checkedText(rbhraadyes, rbhraadno), Key)
            Execute("UPDATE ASFORM SET hraadswell = (." & Me.cbhraadswell.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET hraadstool = (." & Me.cbhraadstool.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET hraadbleed = (." & Me.cbhraadbleed.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET hraadhemor = (." & Me.cbhraadhemor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET hraadpaint = (." & Me.cbhraadpaint.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET hraadprola = (." & Me.cbhraadprola.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET hraaddiffu = (." & Me.cbhraaddiffu.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET hraadother = ? WHERE doc_id=?", Me.txthraadother.Text, Key)
            Execute("UPDATE ASFORM SET osigcf = ? WHERE doc_id=?", checkedText(rbosigcfyes, rbosigcfno), Key)
            Execute("UPDATE ASFORM SET cbosigcfbl = (." & Me.cbosigcfbl.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET rbosigcfbl = ? WHERE doc_id=?", checkedText(rbosigcfbli, rbosigcfblp), Key)
            Execute("UPDATE ASFORM SET txtosigcfb = ? WHERE doc_id=?", Me.txtosigcfbl.Text, Key)
            ' Each finding from here to osigcfoth is saved as three columns: a (.T.)/(.F.) flag,
            ' the choice of its two-button group in the q column and free text in the d column.
            Execute("UPDATE ASFORM SET osigcfhem = (." & Me.cbosigcfhem.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET osigcfhemq = ? WHERE doc_id=?", checkedText(rbosigcfhemi, rbosigcfhemp), Key)
            Execute("UPDATE ASFORM SET osigcfhemd = ? WHERE doc_id=?", Me.txtosigcfhemd.Text, Key)
            Execute("UPDATE ASFORM SET osigcffis = (." & Me.cbosigcffis.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET osigcffisq = ? WHERE doc_id=?", checkedText(rbosigcffisi, rbosigcffisp), Key)
            Execute("UPDATE ASFORM SET osigcffisd = ? WHERE doc_id=?", Me.txtosigcffisd.Text, Key)
            Execute("UPDATE ASFORM SET osigcffst = (." & Me.cbosigcffst.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET osigcffstq = ? WHERE doc_id=?", checkedText(rbosigcffsti, rbosigcffstp), Key)
            Execute("UPDATE ASFORM SET osigcffstd = ? WHERE doc_id=?", Me.txtosigcffstd.Text, Key)
            Execute("UPDATE ASFORM SET osigcfscr = (." & Me.cbosigcfscr.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET osigcfscrq = ? WHERE doc_id=?", checkedText(rbosigcfscri, rbosigcfscrp), Key)
            Execute("UPDATE ASFORM SET osigcfscrd = ? WHERE doc_id=?", Me.txtosigcfscrd.Text, Key)
            Execute("UPDATE ASFORM SET osigcfhsv = (." & Me.cbosigcfhsv.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET osigcfhsvq = ? WHERE doc_id=?", checkedText(rbosigcfhsvi, rbosigcfhsvp), Key)
            Execute("UPDATE ASFORM SET osigcfhsvd = ? WHERE doc_id=?", Me.txtosigcfhsvd.Text, Key)
            Execute("UPDATE ASFORM SET osigcfexc = (." & Me.cbosigcfexc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET osigcfexcq = ? WHERE doc_id=?", checkedText(rbosigcfexci, rbosigcfexcp), Key)
            Execute("UPDATE ASFORM SET osigcfexcd = ? WHERE doc_id=?", Me.txtosigcfexcd.Text, Key)
            Execute("UPDATE ASFORM SET osigcfoth = (." & Me.cbosigcfoth.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", Key)
            Execute("UPDATE ASFORM SET osigcfothq = ? WHERE doc_id=?", checkedText(rbosigcfothi, rbosigcfothp), Key)
            Execute("UPDATE ASFORM SET osigcfothd = ? WHERE doc_id=?", Me.txtosigcfothd.Text, Key)
            ' These groups have only two buttons each, so "" is saved when neither is checked.
            Execute("UPDATE ASFORM SET csse5year = ? WHERE doc_id=?", checkedText(rbcsse5yeary, rbcsse5yearn), Key)
            Execute("UPDATE ASFORM SET cssesusca = ? WHERE doc_id=?", checkedText(rbcssesuscay, rbcssesuscan), Key)
            Execute("UPDATE ASFORM SET cssepoths = ? WHERE doc_id=?", checkedText(rbcssepothsy, rbcssepothsn), Key)
            Execute("UPDATE ASFORM SET csseabltr = ? WHERE doc_id=?", checkedText(rbcsseabltry, rbcsseabltrn), Key)
            Execute("UPDATE ASFORM SET comments = ? WHERE doc_id=?", Me.txtcomments.Text, Key)
            ' The index is concatenated as a number and is the same value that was passed to
            ' setLastDiagramIndex at the start.
            Execute("UPDATE ASFORM SET idiagram = " & SOAnnotationChartControl1.getDiagramIndex.ToString & " WHERE doc_id=?", Key)

            ' rsData is still open here, because AddDoc and UpdateDoc() close it only after this
            ' overload returns.
            SaveAnnotationsToFile(rsData, SOAnnotationChartControl1.getSerializedAnnotations(), "ASFORM", Key, "annotation")
            Execute("UPDATE ASFORM SET annsummary = ? WHERE doc_id=?", SOAnnotationChartControl1.getClinicalDescriptors(), Key)
            AllAnnotationsDAL.AddDoc(Key, "ASFORM", SOAnnotationChartControl1, True)
            Dim annotationToSave As SOAnnotationChart.AnnotationList = SOAnnotationChartControl1.getAnnotationList()
            ' Or evaluates all five counts. The chart image is passed to AddNewImage only when at
            ' least one biopsy, callout, marker, polyline or rectangle annotation exists.
            If ((annotationToSave.BiopsyAnnotations.Count > 0) _
                Or (annotationToSave.CalloutAnnotations.Count > 0) _
                Or (annotationToSave.MarkerAnnotations.Count > 0) _
                Or (annotationToSave.PolylineAnnotations.Count > 0) _
                Or (annotationToSave.RectangleAnnotations.Count > 0)) Then
                AddNewImage(SOAnnotationChartControl1.getChartImage())
            End If
            ' Saved is set only after every statement above has completed, because an exception
            ' jumps to the Catch and skips this line.
            Saved = True
        Catch ex As Exception
            ' The stack trace is shown before the full exception text, and the function returns
            ' False. Nothing in this method undoes the statements that already ran.
            MsgBox(ex.StackTrace & vbCrLf & ex.ToString(), MsgBoxStyle.OkOnly, Nothing)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>The text of the checked button of a radio group; "" when none is checked.</summary>
    Private Function checkedText(ByVal ParamArray group() As RadioButton) As String
        ' Buttons are checked in argument order, and the first checked one wins.
        For Each rb As RadioButton In group
            If rb.Checked Then Return rb.Text
        Next
        ' "" is also the result when no buttons are passed.
        Return ""
    End Function

    ''' <summary>Checks the button of a radio group whose text was stored.</summary>
    Private Sub checkByText(ByVal value As Object, ByVal ParamArray group() As RadioButton)
        ' Every button whose Text equals the stored value is checked, and when none matches, the
        ' group is left as it is.
        For Each rb As RadioButton In group
            If rb.Text = StrNull(value, "") Then rb.Checked = True
        Next
    End Sub

#End Region

End Class
