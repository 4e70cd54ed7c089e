' Rewrites document locations in the xdoc table of a FoxPro database so that each row keeps only
' its file name instead of a full path. On load, DBConnection finds the database folder from a
' settings.ini file and opens the shared connection gcn_SO. If that fails, the button is disabled,
' so DoWork cannot be started without a connection. DoWork reads every location and doc_id and
' updates each row whose location contains a backslash, showing running counts as it goes.
Imports System.IO
Imports ADODB


Public Class Form1

    ''' <summary>
    ''' Opened once by DBConnection and reused by DoWork for the read and for every update.
    ''' </summary>
    Public gcn_SO As ADODB.Connection

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DoWork()
    End Sub

    Sub DoWork()
        ' Disabled for the whole pass so that a second click cannot start an overlapping run.
        Button1.Enabled = False

        Dim cmd As New ADODB.Command
        Dim rst As New ADODB.Recordset

        gcn_SO.CursorLocation = CursorLocationEnum.adUseClient
        rst.Open("xdoc", gcn_SO, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic, CommandTypeEnum.adCmdTable)
        rst.Close()

        cmd.ActiveConnection = gcn_SO
        cmd.CommandText = "select location, doc_id from xdoc"
        rst = cmd.Execute
        Try

        Dim rc As Integer = 0
        Dim i As Integer = 0
        While Not (rst.EOF)
            Dim NewLoc As String = rst.Fields("location").Value
            i += 1

            If Not String.IsNullOrEmpty(NewLoc) Then
                ' Only locations with a backslash are rewritten, so a second run finds nothing
                ' more to change.
                If NewLoc.Contains("\") Then
                    ' FileInfo.Name keeps the text after the last separator, so "C:\docs\a.pdf"
                    ' becomes "a.pdf".
                    Dim fi As New FileInfo(NewLoc.Replace("\", Path.DirectorySeparatorChar))
                    Dim FileName As String = fi.Name
                    Dim DocId As String = Convert.ToString(rst.Fields("doc_id").Value)
                    Dim upd As New ADODB.Command
                    upd.ActiveConnection = gcn_SO
                    upd.CommandText = "UPDATE xdoc SET location=? WHERE doc_id=?"
                    ' The size is kept at 1 or more even when the value is empty.
                    upd.Parameters.Append(upd.CreateParameter("location", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(FileName.Length, 1), FileName))
                    upd.Parameters.Append(upd.CreateParameter("doc_id", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, Math.Max(DocId.Length, 1), DocId))
                    upd.Execute()
                    rc += 1
                    lblFixed.Text = "Records Fixed: " + rc.ToString

                End If
            End If
            lblTotalRecords.Text = "Total Records: " + i.ToString
            rst.MoveNext()
        End While
        Finally
            rst.Close()
        End Try

        Button1.Enabled = True

    End Sub

    Sub ShowMe()
        ' Shows the form with the button hidden, so no rewrite can be started from it.
        Button1.Visible = False
        Me.Visible = True
    End Sub

    Sub DBConnection()
        Try
            Dim timer As New Timer
            Dim path As String = Application.StartupPath
            Dim DBPath As String = "c:\Program Files\Second Opinion\database"
            Dim ConnectionString As String
            Dim IniFilePath As String
            ' A settings.ini beside the executable takes precedence over the one under the public
            ' profile folder.
            If (File.Exists(path + "\settings.ini")) Then
                IniFilePath = path + "\settings.ini"
            Else
                IniFilePath = Environment.GetEnvironmentVariable("public") + "\second opinion\settings.ini"
            End If


            Dim Ini As New IniFile.IniFile(IniFilePath, False)
            Dim names As ArrayList = Ini.GetKeys("Locations")
            Dim name As Object
            For Each name In names

                ' The key name is matched without regard to case, and if no DatabasePath key
                ' exists, the default folder set above is kept.
                If (LCase(name.Name) = LCase("DatabasePath")) Then
                    DBPath = name.value
                End If

            Next

            lblDatabasePath.Text = "Database Path: " + DBPath
            ConnectionString = "Driver={Microsoft Visual FoxPro Driver};UID=;PWD=;SourceDB=" + DBPath + ";SourceType=DBF;Exclusive=No;BackgroundFetch=Yes;Collate=Machine;Null=No;Deleted=No;"
            ' Connects only when no connection exists yet, so later calls reuse the open one.
            If (gcn_SO Is Nothing) Then
                Debug.Write("Connecting" + vbCrLf)
                gcn_SO = New ADODB.Connection()
                gcn_SO.Open(ConnectionString, "", "")

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Button1.Enabled = False
        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DBConnection()
    End Sub

End Class
