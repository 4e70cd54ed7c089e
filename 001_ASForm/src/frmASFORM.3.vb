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
#End Region

End Class
