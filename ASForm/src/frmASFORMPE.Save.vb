' Saves the physical exam form. OK either adds a document to the open folder plus a matching
' ASFORMPE row keyed by Key, or updates the existing row for Key. Both paths hand the open
' recordset to the UpdateDoc(rs) overload. The form closes, with mdlMain.Saved set, only when that
' succeeds; Cancel sets Cancel and closes.
Partial Public Class frmASFORMPE
    Inherits System.Windows.Forms.Form

    ' Default Form Functionality
    Public Property NewDoc() As Boolean
        Set(ByVal newvalue As Boolean)
            mvar_NewDoc = newvalue
        End Set
        Get
            NewDoc = mvar_NewDoc
        End Get
    End Property

    ''' <summary>
    ''' Each RBController gets a list of radio buttons, a second list (empty for pregy and pepno)
    ''' and the controls added to it.
    ''' </summary>
    Private Sub buildRBControls()

        'rbadvrep
        Dim adv As New RBController(New List(Of RadioButton)(New RadioButton() {rbadvyes}), New List(Of RadioButton)(New RadioButton() {rbadvno}))
        adv.AddControl(txtadvrep)

        'rbpregy
        Dim pregy As New RBController(New List(Of RadioButton)(New RadioButton() {rbpregy}), New List(Of RadioButton))
        pregy.AddControlsFromGroupBox(GroupBox24, True, True, True, True, True, True, True, True)

        'rbpepno
        Dim pepno As New RBController(New List(Of RadioButton)(New RadioButton() {rbpepno}), New List(Of RadioButton))
        pepno.AddControl(RichTextBox1)

    End Sub

    ''' <summary>
    ''' A False from AddDoc or UpdateDoc leaves the form open and mdlMain.Saved unchanged, so the
    ''' user can retry.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKTop.Click
        If (NewDoc) Then
            If Not AddDoc() Then Exit Sub
        Else
            If Not UpdateDoc() Then Exit Sub
        End If
        mdlMain.Saved = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelTop.Click
        Cancel = True
        Me.Close()
    End Sub

    Private Sub defaultDateToToday()
        mtxtdate.Checked = True
        mtxtdate.Value = DateTime.Today
    End Sub

#Region "functions"
    ''' <summary>
    ''' Returns False, the default, when the folder manager is absent, the folder is closed, Add
    ''' returns Nothing or any step of the insert fails.
    ''' </summary>
    Public Function AddDoc() As Boolean
        'Adds record to database
        Dim rs As New ADODB.RecordsetClass
        If Not (g_ManagerApplication Is Nothing) Then

            If Not g_ManagerApplication.AllFolders.Folder.IsOpen Then
                Exit Function
            End If

        Else
            Exit Function 'the CP system is not available
        End If
        With g_ManagerApplication.AllFolders.Folder
            Dim Doc As Object
            With .documents
                Doc = .Add(Key, "ASFORMPE", "", "Physical Exam")
            End With
            If Not (Doc Is Nothing) Then
                ' Flush runs before fld_id is copied into the new row.
                Doc.flush()
                Try
                    gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                    rs.Open("ASFORMPE", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
                    rs.AddNew()
                    rs.Fields("FLD_ID").Value = Doc.fld_id
                    rs.Fields("DOC_ID").Value = Key
                    ' This row with only FLD_ID and DOC_ID is committed before UpdateDoc(rs) runs,
                    ' so a later failure leaves it in the table.
                    rs.Update()
                    If Not UpdateDoc(rs) Then Exit Function
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    Exit Function
                Finally
                    ' Runs on every exit path and closes the recordset only if it is open.
                    If (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
                End Try
            Else
                Exit Function
            End If
        End With
        AddDoc = True
    End Function


    Public Function UpdateDoc() As Boolean
        Dim rs As New ADODB.RecordsetClass
        Try
            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            ' Quotes in Key are doubled, so O'Neil becomes O''Neil inside the SQL literal.
            rs.Open("select * from ASFORMPE where DOC_ID='" & Replace(Key, "'", "''") & "'", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                ' With a row found, the result is whatever the recordset overload returns; no row
                ' gives False after the message.
                UpdateDoc = UpdateDoc(rs)
                Exit Function
            Else
                MsgBox("Cannot update")
                Exit Function
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Function
        Finally
            If (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
        End Try
        UpdateDoc = True
    End Function


#End Region

End Class
