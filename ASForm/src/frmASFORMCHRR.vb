Imports ADODB
''' <summary>
''' Edits one ASFORMCHRR row, the row whose DOC_ID equals Key; btnOK saves through AddDoc or
''' UpdateDoc, depending on NewDoc, and closes the form only when that save succeeds.
''' </summary>
Public Class frmASFORMCHRR
    ''' <summary>
    ''' Key is bound as the DOC_ID parameter in every query here, and AddDoc also passes it to
    ''' documents.Add, so it must be set before the form loads or saves.
    ''' </summary>
    Public Key As String
    Public CanEdit As Boolean
    ''' <summary>
    ''' NewDoc drives three choices: AddDoc or UpdateDoc in btnOK, whether loadForm reads a row at
    ''' all, and whether createdttm is written during a save.
    ''' </summary>
    Public Property NewDoc() As Boolean
        Get
            NewDoc = mvar_NewDoc
        End Get

        Set(ByVal Value As Boolean)
            mvar_NewDoc = Value
        End Set
    End Property

    Private mvar_NewDoc As Boolean
    Public Quit As Boolean
    Public Cancel As Boolean = False

    Private Sub buildRBControls()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, btnOKTop.Click
        ' NewDoc decides between inserting a row first and updating the existing one. On failure
        ' the method exits early, so the form stays open and Saved is not set.
        If NewDoc Then
            If Not (AddDoc()) Then
                Exit Sub
            End If
        Else
            If Not (UpdateDoc()) Then
                Exit Sub
            End If
        End If
        Saved = True
        Me.Close()
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click, btnCancelTop.Click
        ' Cancel starts False and is set only here, so it tells a cancelled close apart from a
        ' saved one.
        Cancel = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Creates the folder document first, then inserts the table row, then fills it. Returns False
    ''' when no manager application exists, the folder is not open, Add returns Nothing or any step
    ''' throws; a failure after oDocs.Add leaves the added document and any inserted row in place.
    ''' </summary>
    Public Function AddDoc() As Boolean
        AddDoc = False

        ' These are declared As Object, so documents, Add, flush and fld_id are resolved at run
        ' time rather than checked when compiling.
        Dim vFolder, oDocs, vDoc As Object
        Dim rsNew As New ADODB.RecordsetClass
        ' AndAlso stops before AllFolders is touched when g_ManagerApplication is Nothing.
        If (g_ManagerApplication IsNot Nothing) AndAlso (g_ManagerApplication.AllFolders.Folder.IsOpen) Then
            vFolder = g_ManagerApplication.AllFolders.Folder

            oDocs = vFolder.documents
            ' A Nothing result is handled by the Else branch below, which returns False without
            ' touching the table.
            vDoc = oDocs.Add(Key, "ASFORMCHRR", "", "Cytology and Histology Results Review")
            If Not vDoc Is Nothing Then
                vDoc.flush()

                Try
                    ' The cursor location is set on the shared connection gcn_SO, so it also
                    ' applies to later recordsets opened on it.
                    gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                    ' A keyset cursor with optimistic locking on the whole table is what allows
                    ' AddNew and Update below.
                    rsNew.Open("ASFORMCHRR", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
                    ' The row holding FLD_ID and DOC_ID must exist before UpdateDoc(rsNew) runs.
                    ' Every statement there matches rows by doc_id, so without this row they would
                    ' change nothing.
                    rsNew.AddNew()
                    rsNew.Fields("FLD_ID").Value = vDoc.fld_id
                    rsNew.Fields("DOC_ID").Value = Key
                    rsNew.Update()
                    ' The overload does not read rsNew's fields; it writes through separate
                    ' commands matched on Key, so its result decides this method's result.
                    If Not UpdateDoc(rsNew) Then
                        Return False
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Return False
                Finally
                    ' State 0 is closed; Finally also runs on the Return False paths inside the
                    ' Try, so the recordset is closed on every exit.
                    If rsNew.State <> 0 Then rsNew.Close()
                End Try
            Else
                Return False
            End If

            Return True
        Else
            Return False
        End If

    End Function

    ''Return based Update
    Public Function UpdateDoc() As Boolean
        ' Looks up the row by Key only to confirm that it exists, then hands the writing to
        ' UpdateDoc(rsData); a missing row shows a message and returns False, so btnOK keeps the
        ' form open.
        Dim rsData As New ADODB.RecordsetClass
        Dim cmd As New ADODB.CommandClass

        Try
            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            cmd.ActiveConnection = gcn_SO
            ' A Nothing Key is sent as an empty string, with the size kept at least 1.
            cmd.Parameters.Append(cmd.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(Key)), If(Key, "")))
            cmd.CommandText = "select * from ASFORMCHRR where DOC_ID=?"
            ' No connection argument is needed because the command already carries gcn_SO.
            rsData.Open(cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            If Not rsData.EOF Then
                ' Finally closes rsData only after the overload has finished, because the Return
                ' expression is evaluated first.
                Return UpdateDoc(rsData)
            Else
                MsgBox("Cannot update")
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        Finally
            If rsData.State <> ADODB.ObjectStateEnum.adStateClosed Then rsData.Close()
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Parameters bind by position. The text values fill the ? placeholders in order, and DOC_ID is
    ''' appended last to match the trailing "doc_id=?" that every statement ends with. Nothing or
    ''' empty text is sent as an empty string with size 1.
    ''' </summary>
    Private Sub ExecuteUpdate(ByVal sql As String, ByVal ParamArray texts() As String)
        ' Text values are bound as adLongVarChar and DOC_ID as adVarChar. For example,
        ' ExecuteUpdate(sql, "abc") appends "abc" with size 3 and then Key, while a call with no
        ' texts appends Key alone.
        Dim cmd As New ADODB.CommandClass
        cmd.ActiveConnection = gcn_SO
        cmd.CommandText = sql
        ' The order of texts must match the order of the ? placeholders ahead of doc_id=?.
        For Each text As String In texts
            Dim value As String = If(text, "")
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adLongVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, value.Length), value))
        Next
        Dim docId As String = If(Key, "")
        cmd.Parameters.Append(cmd.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, docId.Length), docId))
        ' Exceptions are not caught here; they reach the Catch in UpdateDoc(rsData), which stops
        ' the remaining statements.
        cmd.Execute()
    End Sub

    ''' <summary>
    ''' Each field is written by its own UPDATE matched on Key, not in one transaction. An exception
    ''' shows a message and returns False, but statements that already ran stay applied.
    ''' </summary>
    Public Function UpdateDoc(ByVal rsData As ADODB.RecordsetClass) As Boolean
        Try

            ' This runs before any control is read, so every value written below is whatever the
            ' controls hold after this call.
            RBController.clearDisabledFields(Me.Controls)

            Dim sql As String = ""

            ' One stamp is captured so that changedate, changetime and createdttm all describe the
            ' same instant, even though they are written by separate statements.
            Dim stamp As DateTime = DateTime.Now
            ' DATE takes year, month and day as separate numbers, so no locale-formatted date
            ' string reaches the SQL.
            sql = "UPDATE ASFORMCHRR SET " & _
                    "changedate=DATE(" & stamp.Year.ToString & "," & stamp.Month.ToString & "," & stamp.Day.ToString & ") WHERE doc_id=?"
            ExecuteUpdate(sql)

            ' HH is the 24-hour clock, so 2:05 pm is stored as '14:05:00'.
            sql = "UPDATE ASFORMCHRR SET " & _
                    "changetime='" & stamp.ToString("HH:mm:ss") & "' WHERE doc_id=?"
            ExecuteUpdate(sql)

            ' Hour, Minute and Second are concatenated without padding, so 9:07:03 becomes the
            ' arguments 9,7,3.
            sql = "UPDATE ASFORMCHRR SET " & _
                "createdttm=DATETIME(" & stamp.Year.ToString & "," & stamp.Month.ToString & "," & stamp.Day.ToString & "," & stamp.Hour.ToString & "," & stamp.Minute.ToString & "," & stamp.Second.ToString & ") WHERE doc_id=?"
            ' createdttm is written only for a new document, so later edits keep the original
            ' creation time.
            If NewDoc Then ExecuteUpdate(sql)
            ' Boolean.ToString gives "True" or "False", and its first character makes the literal
            ' (.T.) or (.F.). For example, a checked box yields cbcrneg = (.T.).
            sql = "UPDATE ASFORMCHRR SET " & _
               "cbcrneg = " & "(." & cbcrneg.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"
            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
             "cbcrascus = " & "(." & cbcrascus.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
         "cbcrasch = " & "(." & cbcrasch.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                      "cbcrlsil = " & "(." & cbcrlsil.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                      "cbcrhsil = " & "(." & cbcrhsil.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                        "cbcrcanc = " & "(." & cbcrcanc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                      "cbcrunsat = " & "(." & cbcrunsat.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                    "cbcrother = " & "(." & cbcrother.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            ' Free text goes through a parameter instead of being concatenated, so quotes in the
            ' comments cannot break the statement.
            sql = "UPDATE ASFORMCHRR SET " & _
                    "txtcrcom = ? WHERE doc_id=?"

            ' The single text fills the first ? and Key fills the trailing one.
            ExecuteUpdate(sql, txtcrcom.Text)
            sql = "UPDATE ASFORMCHRR SET " & _
                      "cbmpaddtr = " & "(." & cbmpaddtr.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                      "cbmprf6m = " & "(." & cbmprf6m.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                      "cbmpri3m = " & "(." & cbmpri3m.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                      "cbmpscrai = " & "(." & cbmpscrai.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                      "cbmpscrap = " & "(." & cbmpscrap.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                       "cbmpri48ai = " & "(." & cbmpri48ai.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                       "cbmpri48ap = " & "(." & cbmpri48ap.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                       "cbmpri48hi = " & "(." & cbmpri48hi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                       "cbmpri48hp = " & "(." & cbmpri48hp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                       "cbmporai = " & "(." & cbmporai.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                       "cbmporap = " & "(." & cbmporap.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                       "cbmpri48fi = " & "(." & cbmpri48fi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                       "cbmpri48fp = " & "(." & cbmpri48fp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                       "cbmpri8fui = " & "(." & cbmpri8fui.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                      "cbmpri8fup = " & "(." & cbmpri8fup.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                       "cbmpri8imi = " & "(." & cbmpri8imi.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                       "cbmpri8imp = " & "(." & cbmpri8imp.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?"

            ExecuteUpdate(sql)
            sql = "UPDATE ASFORMCHRR SET " & _
                  "txtaddcom = ? WHERE doc_id=?"

            ' This is the last write; an exception on any earlier statement skips it and every
            ' statement after the one that failed.
            ExecuteUpdate(sql, txtaddcom.Text)

            ' Saved is set only after every statement has executed without an exception.
            Saved = True
        Catch ex As Exception
            ' A False return makes AddDoc return False as well and keeps the form open through
            ' btnOK.
            MsgBox(ex.StackTrace & vbNewLine & ex.ToString)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Fills the controls from the row matching Key for an existing document, or leaves them
    ''' unchanged for a new one; a missing row closes the form.
    ''' </summary>
    Private Sub loadForm()

        Dim cmd As New ADODB.CommandClass
        Dim rsData As Recordset

        ' A new document only opens the table and reads no row, so the controls keep their
        ' designer defaults.
        If NewDoc Then
            rsData = New ADODB.RecordsetClass
            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            rsData.Open("ASFORMCHRR", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
        Else
            With cmd
                .ActiveConnection = gcn_SO
                ' Here Key is bound as fixed-length adChar of size 24, whereas UpdateDoc binds it
                ' as adVarChar sized to its own length.
                .Parameters.Append(.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, Key))
                .CommandText = "select * from ASFORMCHRR where DOC_ID=?"
                ' Execute returns the recordset directly; only its first row is read below.
                rsData = .Execute
            End With

            ' Each assignment converts the stored value directly. Every column must therefore be
            ' non-null and convertible to Boolean or String.
            If Not (rsData.EOF) Then
                'populate
                cbcrneg.Checked = rsData.Fields("cbcrneg").Value
                cbcrascus.Checked = rsData.Fields("cbcrascus").Value
                cbcrasch.Checked = rsData.Fields("cbcrasch").Value
                cbcrlsil.Checked = rsData.Fields("cbcrlsil").Value
                cbcrhsil.Checked = rsData.Fields("cbcrhsil").Value
                cbcrcanc.Checked = rsData.Fields("cbcrcanc").Value
                cbcrunsat.Checked = rsData.Fields("cbcrunsat").Value
                cbcrother.Checked = rsData.Fields("cbcrother").Value
                ' A text column is assigned straight to Text, so a stored value that cannot
                ' convert to String raises an exception here, inside Load.
                txtcrcom.Text = rsData.Fields("txtcrcom").Value
                cbmpaddtr.Checked = rsData.Fields("cbmpaddtr").Value
                cbmprf6m.Checked = rsData.Fields("cbmprf6m").Value
                cbmpri3m.Checked = rsData.Fields("cbmpri3m").Value
                cbmpscrai.Checked = rsData.Fields("cbmpscrai").Value
                cbmpscrap.Checked = rsData.Fields("cbmpscrap").Value
                cbmpri48ai.Checked = rsData.Fields("cbmpri48ai").Value
                cbmpri48ap.Checked = rsData.Fields("cbmpri48ap").Value
                cbmpri48hi.Checked = rsData.Fields("cbmpri48hi").Value
                cbmpri48hp.Checked = rsData.Fields("cbmpri48hp").Value
                cbmporai.Checked = rsData.Fields("cbmporai").Value
                cbmporap.Checked = rsData.Fields("cbmporap").Value
                cbmpri48fi.Checked = rsData.Fields("cbmpri48fi").Value
                cbmpri48fp.Checked = rsData.Fields("cbmpri48fp").Value
                cbmpri8fui.Checked = rsData.Fields("cbmpri8fui").Value
                cbmpri8fup.Checked = rsData.Fields("cbmpri8fup").Value
                cbmpri8imi.Checked = rsData.Fields("cbmpri8imi").Value
                cbmpri8imp.Checked = rsData.Fields("cbmpri8imp").Value
                txtaddcom.Text = rsData.Fields("txtaddcom").Value
            Else
                ' The exclamation style marks this as a warning, and execution continues to the
                ' Close below.
                MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
                ' This runs inside Load, so the form closes before it is ever shown.
                Me.Close()
            End If
        End If

        ' This line is reached on both branches, including after Me.Close, so the recordset is
        ' closed whether or not a row was found.
        If rsData.State <> 0 Then rsData.Close()

    End Sub
    Private Sub frmASFORMCHRR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This runs before loadForm, which may close the form when the record is missing.
        AlnoRix.SizePositionRetainer.loadSizePosition(Me)
        ' buildRBControls runs before loadForm, so any controls it builds exist before values are
        ' loaded into them.
        buildRBControls()
        ' loadForm is called last, so the size and position are restored even when it closes the
        ' form.
        loadForm()
    End Sub

End Class
