' Edits one "Cytology and Histology Screening Eligibility" record in the ASFORMCHSE table through
' ADO, keyed by the document id in Key. On load the form restores its size and position and, for
' an existing document, copies each column into the matching check box, radio button or text box.
' OK chooses a path by NewDoc: AddDoc first registers a document in the open folder of
' g_ManagerApplication and inserts a row holding only FLD_ID and DOC_ID. Both paths then end in
' UpdateDoc(rs), which writes every control back with one UPDATE per column through ExecuteQuery.
' Key and NewDoc must be set before the form loads, since loading, inserting and updating all read
' them.
Imports ADODB

Public Class frmASFORMCHSE

    ''' <summary>
    ''' Document id that every query filters on. The selects bind it as a fixed 24-character adChar
    ''' parameter, while ExecuteQuery binds it as an adVarChar sized to its length.
    ''' </summary>
    Public Key As String
    Public CanEdit As Boolean
    Dim mvar_NewDoc As Boolean
    Public Quit As Boolean
    ''' <summary>
    ''' Set only by the cancel buttons before closing, so a caller can tell a cancelled close from
    ''' one that follows a successful save.
    ''' </summary>
    Public Cancel As Boolean = False


    ''' <summary>
    ''' Chooses the path. True makes OK call AddDoc, makes UpdateDoc(rs) also stamp createdttm, and
    ''' makes loadForm skip reading a row. False expects a row with DOC_ID = Key to exist already.
    ''' </summary>
    Public Property NewDoc() As Boolean
        Get
            Return mvar_NewDoc
        End Get
        Set(ByVal Value As Boolean)
            mvar_NewDoc = Value
        End Set
    End Property
    Private Sub buildRBControls()

    End Sub

    ''' <summary>
    ''' Both OK buttons share this handler. If the chosen save returns False the form stays open, so
    ''' the user can retry; Saved is set and the form closed only after a True result.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOKTop.Click, btnOK.Click
        If NewDoc Then
            If AddDoc() = False Then Exit Sub
        Else
            If UpdateDoc() = False Then Exit Sub
        End If
        Saved = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelTop.Click, btnCancel.Click
        Cancel = True
        Me.Close()
    End Sub

    Public Function AddDoc() As Boolean
        Dim rs As New RecordsetClass
        Dim objDoc, objFolder As Object
        ' Proceeds only when the manager application exists and its current folder is open, since
        ' the double negative reduces to IsOpen being True. Otherwise nothing is written and False
        ' is returned.
        If Not g_ManagerApplication Is Nothing AndAlso Not g_ManagerApplication.AllFolders.Folder.IsOpen = False Then
            objFolder = g_ManagerApplication.AllFolders.Folder
            objDoc = objFolder.documents
            ' Add returns the new document object, which replaces the collection reference held in
            ' objDoc. A Nothing result aborts before any table row is made.
            objDoc = objDoc.Add(Key, "ASFORMCHSE", "", "Cytology and Histology Screening Eligibility")
            If Not objDoc Is Nothing Then
                objDoc.flush()

                Try
                    gcn_SO.CursorLocation = CursorLocationEnum.adUseClient
                    rs.Open("ASFORMCHSE", gcn_SO, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic, CommandTypeEnum.adCmdTable)
                    ' The insert holds only the two key columns. UpdateDoc(rs) then fills every
                    ' other column with UPDATE statements that find this row by doc_id, so
                    ' rs.Update must store the row first.
                    rs.AddNew()
                    rs.Fields("FLD_ID").Value = objDoc.fld_id
                    rs.Fields("DOC_ID").Value = Key
                    rs.Update()
                    ' A False here leaves through the Finally block, which still closes the
                    ' recordset. The document already added to the folder and the inserted row
                    ' both remain.
                    If Not UpdateDoc(rs) Then Return False
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Return False
                Finally
                    If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
                End Try
            Else
                Return False
            End If
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Looks up the row for Key and, if it is present, hands the open recordset to UpdateDoc(rs). A
    ''' missing row shows a message and returns False without writing anything.
    ''' </summary>
    Public Function UpdateDoc() As Boolean
        Dim rs As New RecordsetClass
        Dim cmd As New Command
        Try
            gcn_SO.CursorLocation = CursorLocationEnum.adUseClient
            cmd.ActiveConnection = gcn_SO
            cmd.Parameters.Append(cmd.CreateParameter("DOC_ID", DataTypeEnum.adChar, ParameterDirectionEnum.adParamInput, 24, Key))
            cmd.CommandText = "select * from ASFORMCHSE where DOC_ID=?"
            rs.Open(cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                Return UpdateDoc(rs)
            Else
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
    ''' Runs one statement on gcn_SO, binding Values in order to the ? markers, so callers must list
    ''' them in marker order. For "SET txtcrcom = ? WHERE doc_id=?" the text comes first and Key
    ''' second. Errors are not caught here and reach the caller.
    ''' </summary>
    Private Sub ExecuteQuery(ByVal QueryString As String, ByVal ParamArray Values() As String)
        Dim cmd As New Command
        cmd.ActiveConnection = gcn_SO
        cmd.CommandText = QueryString
        For Each Value As String In Values
            ' Nothing becomes an empty string, and the parameter size is kept at least 1, so an
            ' empty text box still binds as a varchar of size 1 holding an empty value.
            Dim Text As String = If(Value, "")
            cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Text.Length), Text))
        Next
        cmd.Execute()
    End Sub

    ''' <summary>
    ''' Writes all form values into the row whose doc_id equals Key, one UPDATE per column through
    ''' ExecuteQuery. The first exception skips the remaining statements, shows the stack trace and
    ''' returns False.
    ''' </summary>
    Public Function UpdateDoc(rsData As RecordsetClass) As Boolean
        Dim QueryString = ""
        Try
            ' Runs before any control is read, so whatever it changes in the controls is what gets
            ' stored.
            RBController.clearDisabledFields(Me.Controls)
            ' The date and time parts are put into the SQL as plain numbers taken from one reading
            ' of the local clock.
            Dim stamp As DateTime = DateTime.Now
            ' Year, month and day go in as unpadded numbers passed as DATE arguments, so month 3
            ' is written as 3, not 03.
            QueryString = "UPDATE ASFORMCHSE SET changedate=DATE(" & stamp.Year.ToString & "," & stamp.Month.ToString & "," & stamp.Day.ToString & ") WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            ' HH gives a 24-hour clock, so 2:05:09 PM is stored as '14:05:09'.
            QueryString = "UPDATE ASFORMCHSE SET changetime='" & stamp.ToString("HH:mm:ss") & "' WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET createdttm=DATETIME(" & stamp.Year.ToString & "," & stamp.Month.ToString & "," & stamp.Day.ToString & "," & stamp.Hour.ToString & "," & stamp.Minute.ToString & "," & stamp.Second.ToString & ") WHERE doc_id=?"
            ' Only a new document gets createdttm, so later edits change changedate and changetime
            ' but keep the creation moment.
            If NewDoc Then ExecuteQuery(QueryString, Key)


            ' Boolean.ToString yields "True" or "False", and its first letter builds the logical
            ' literal: a checked box gives (.T.) and an unchecked one (.F.). Only these two
            ' letters are spliced into the SQL, while free text goes through parameters.
            QueryString = "UPDATE ASFORMCHSE SET cbcrneg = (." & cbcrneg.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbcrascus = (." & cbcrascus.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbcrasch = (." & cbcrasch.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbcrlsil = (." & cbcrlsil.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbcrhsil = (." & cbcrhsil.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbcrcanc = (." & cbcrcanc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbcrunsat = (." & cbcrunsat.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbcrother = (." & cbcrother.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET txtcrcom = ? WHERE doc_id=?"
            ExecuteQuery(QueryString, txtcrcom.Text, Key)
            ' Each radio button has its own column, so a pair such as rbcshsily and rbcshsiln is
            ' saved as two logicals rather than one choice. If neither is checked, both store .F.
            QueryString = "UPDATE ASFORMCHSE SET rbcshsily = (." & rbcshsily.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET rbcshsiln = (." & rbcshsiln.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET rbcssfy = (." & rbcssfy.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET rbcssfn = (." & rbcssfn.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET rbcstl50 = (." & rbcstl50.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET rbcstg50 = (." & rbcstg50.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET txtcscom = ? WHERE doc_id=?"
            ExecuteQuery(QueryString, txtcscom.Text, Key)

            QueryString = "UPDATE ASFORMCHSE SET cbmpirci = (." & cbmpirci.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbmpircp = (." & cbmpircp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbmphi = (." & cbmphi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbmphp = (." & cbmphp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbmpopi = (." & cbmpopi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbmpopp = (." & cbmpopp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbmp5fui = (." & cbmp5fui.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbmp5fup = (." & cbmp5fup.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbmpimi = (." & cbmpimi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET cbmpimp = (." & cbmpimp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteQuery(QueryString, Key)
            QueryString = "UPDATE ASFORMCHSE SET txtmpcom = ? WHERE doc_id=?"
            ExecuteQuery(QueryString, txtmpcom.Text, Key)
            ' Saved is set here as well as in btnOK_Click, so a successful call to AddDoc or
            ' UpdateDoc from other code also marks the form saved.
            Saved = True
        Catch ex As Exception
            MsgBox(ex.StackTrace & ControlChars.NewLine & ex.ToString)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Fills the controls from the stored row for an existing document. Each column must be
    ''' non-null and convertible to Boolean or String; otherwise the assignment throws out of the
    ''' load handler.
    ''' </summary>
    Private Sub loadForm()
        Dim rs As Recordset
        Dim cmd As New CommandClass

        If NewDoc Then
            rs = New Recordset
            gcn_SO.CursorLocation = CursorLocationEnum.adUseClient
            rs.Open("ASFORMCHSE", gcn_SO, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic, CommandTypeEnum.adCmdTable)
        Else
            cmd.ActiveConnection = gcn_SO
            ' Uses the same 24-character adChar binding as UpdateDoc, so both look up the row the
            ' same way.
            cmd.Parameters.Append(cmd.CreateParameter("DOC_ID", DataTypeEnum.adChar, ParameterDirectionEnum.adParamInput, 24, Key))
            cmd.CommandText = "select * from ASFORMCHSE where DOC_ID=?"
            rs = cmd.Execute()
            If rs.EOF = False Then
                cbcrneg.Checked = rs.Fields("cbcrneg").Value
                cbcrascus.Checked = rs.Fields("cbcrascus").Value
                cbcrasch.Checked = rs.Fields("cbcrasch").Value
                cbcrlsil.Checked = rs.Fields("cbcrlsil").Value
                cbcrhsil.Checked = rs.Fields("cbcrhsil").Value
                cbcrcanc.Checked = rs.Fields("cbcrcanc").Value
                cbcrunsat.Checked = rs.Fields("cbcrunsat").Value
                cbcrother.Checked = rs.Fields("cbcrother").Value
                txtcrcom.Text = rs.Fields("txtcrcom").Value
                rbcshsily.Checked = rs.Fields("rbcshsily").Value
                rbcshsiln.Checked = rs.Fields("rbcshsiln").Value
                rbcssfy.Checked = rs.Fields("rbcssfy").Value
                rbcssfn.Checked = rs.Fields("rbcssfn").Value
                rbcstl50.Checked = rs.Fields("rbcstl50").Value
                rbcstg50.Checked = rs.Fields("rbcstg50").Value
                txtcscom.Text = rs.Fields("txtcscom").Value

                cbmpirci.Checked = rs.Fields("cbmpirci").Value
                cbmpircp.Checked = rs.Fields("cbmpircp").Value
                cbmphi.Checked = rs.Fields("cbmphi").Value
                cbmphp.Checked = rs.Fields("cbmphp").Value
                cbmpopi.Checked = rs.Fields("cbmpopi").Value
                cbmpopp.Checked = rs.Fields("cbmpopp").Value
                cbmp5fui.Checked = rs.Fields("cbmp5fui").Value
                cbmp5fup.Checked = rs.Fields("cbmp5fup").Value
                cbmpimi.Checked = rs.Fields("cbmpimi").Value
                cbmpimp.Checked = rs.Fields("cbmpimp").Value
                txtmpcom.Text = rs.Fields("txtmpcom").Value

            Else
                ' A missing row closes the form while it is still loading. The recordset is still
                ' closed at the end of this method.
                MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
                Me.Close()
            End If
        End If
        ' Closes the recordset on both paths, including the new-document path, where the table was
        ' opened but nothing was read.
        rs.Close()
    End Sub


    ''' <summary>
    ''' Order matters here: size and position are restored and buildRBControls runs before loadForm
    ''' sets the control values.
    ''' </summary>
    Private Sub frmASFORMCHSE_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        AlnoRix.SizePositionRetainer.loadSizePosition(Me)
        buildRBControls()
        loadForm()
    End Sub
End Class
