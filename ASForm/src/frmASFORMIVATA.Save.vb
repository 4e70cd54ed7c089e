' Saves the form's data as a folder document plus a matching ASFORMIVATA table row keyed by Key.
' AddDoc creates the document in the open folder, inserts a row that links the document's folder
' id to Key, then fills the remaining fields through the recordset overload of UpdateDoc. The
' parameterless UpdateDoc finds the existing row by DOC_ID and hands it to the same overload. Both
' functions show errors in a message box and return False.
Imports ADODB
Partial Public Class frmASFORMIVATA
    Inherits Form

    Public Function AddDoc() As Boolean
        Dim rsSO As RecordsetClass = New RecordsetClass
        Dim vDocs As Object
        Dim vFolder As Object


        If Not g_ManagerApplication Is Nothing AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
            vFolder = g_ManagerApplication.AllFolders.Folder
            vDocs = vFolder.documents
            ' If Add returns Nothing, AddDoc returns False and no table row is written.
            Dim newDoc = vDocs.Add(Key, "ASFORMIVATA", "", "Int Visit Ablation")

            If Not newDoc Is Nothing Then
                newDoc.flush()

                Try
                    gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                    rsSO.Open("ASFORMIVATA", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
                    rsSO.AddNew()
                    rsSO.Fields("FLD_ID").Value = newDoc.fld_id
                    rsSO.Fields("DOC_ID").Value = Key
                    rsSO.Update()

                    ' The recordset is still on the newly inserted row, so the overload writes
                    ' into that row.
                    If Not UpdateDoc(rsSO) Then Return False
                Catch ex As Exception
                    Call MsgBox(ex.ToString)
                    Return False
                Finally
                    If rsSO.State <> ADODB.ObjectStateEnum.adStateClosed Then rsSO.Close()
                End Try
            Else
                Return False
            End If

            AddDoc = True
        Else
            AddDoc = False
        End If
    End Function

    Public Function UpdateDoc() As Boolean
        Dim rsSO As RecordsetClass = New RecordsetClass

        Try
            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            ' Doubling apostrophes keeps Key inside the SQL literal, so a'b becomes 'a''b'.
            rsSO.Open("select * from ASFORMIVATA where DOC_ID='" & Replace(Key, "'", "''") & "'", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            If Not rsSO.EOF Then
                Return UpdateDoc(rsSO)
            Else
                Call MsgBox("Cannot update")
                Return False
            End If
        Catch ex As Exception
            Call MsgBox(ex.ToString)
            Return False
        Finally
            If rsSO.State <> ADODB.ObjectStateEnum.adStateClosed Then rsSO.Close()
        End Try

        UpdateDoc = True
    End Function

End Class
