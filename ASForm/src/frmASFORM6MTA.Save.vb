' Adds this form as a document in the manager application's open folder and keeps a matching row
' in the ASFORM6MTA table, keyed by Key. AddDoc creates the document, inserts a row linking its
' fld_id to Key, then passes that recordset to the UpdateDoc overload that takes a recordset.
' UpdateDoc without arguments reopens the row by Key and passes it on the same way.
Partial Public Class frmASFORM6MTA
    Inherits Form

    Public Function AddDoc() As Boolean
        Dim rsTemp As New ADODB.Recordset
        Dim ObjDoc As Object, objFolder As Object, objDocuments As Object

        ' Without a manager application or an open folder there is nowhere to add the document, so
        ' it fails before any database work.
        If g_ManagerApplication Is Nothing OrElse g_ManagerApplication.AllFolders.Folder.IsOpen = False Then
            Return False
        End If

        objFolder = g_ManagerApplication.AllFolders.Folder
        objDocuments = objFolder.documents

        ObjDoc = objDocuments.Add(Key, "ASFORM6MTA", "", "6 Month Visit - Treatment")

        If ObjDoc IsNot Nothing Then
            ObjDoc.flush()
            Try

                gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
                ' The table is opened by name.
                rsTemp.Open("ASFORM6MTA", gcn_SO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
                rsTemp.AddNew()
                rsTemp.Fields("FLD_ID").Value = ObjDoc.fld_id
                rsTemp.Fields("DOC_ID").Value = Key
                rsTemp.Update()
                ' The recordset is still on the new row here, and a False result makes AddDoc fail
                ' as well.
                If Not UpdateDoc(rsTemp) Then Return False
            Catch ex As Exception
                MsgBox(ex.ToString())
                Return False
            Finally
                If rsTemp.State <> ADODB.ObjectStateEnum.adStateClosed Then rsTemp.Close()
            End Try
        Else
            Return False
        End If

        Return True
    End Function

    Public Function UpdateDoc() As Boolean
        Dim rsTmp As New ADODB.Recordset

        Try

            gcn_SO.CursorLocation = ADODB.CursorLocationEnum.adUseClient
            ' Single quotes in Key are doubled, so a key a'b becomes 'a''b' in the SQL literal.
            rsTmp.Open("select * from ASFORM6MTA where DOC_ID='" & Replace(Key, "'", "''") & "'", gcn_SO, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' EOF means no row has this DOC_ID, for example when AddDoc never ran for this Key.
            If Not rsTmp.EOF Then
                Return UpdateDoc(rsTmp)
            Else
                MsgBox("Cannot update")
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
            Return False
        Finally
            If rsTmp.State <> ADODB.ObjectStateEnum.adStateClosed Then rsTmp.Close()
        End Try

        Return True
    End Function

End Class
