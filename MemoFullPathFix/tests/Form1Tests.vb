Public Class Form1Tests

    ' On start the program finds settings.ini in the public folder and opens the database it names; Fix
    ' cuts every location that holds a full path to its file name and leaves bare names and blanks alone.
    <Fact>
    Public Sub FixCutsFullPathsToFileNames()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir & "/db")
        Using c As New SqliteConnection("Data Source=" & dir & "/db/database.db")
            c.Open()
            Using cmd As SqliteCommand = c.CreateCommand()
                cmd.CommandText = File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(Form1Tests).Assembly.Location), "HostSchema.sql")) &
                    "INSERT INTO xdoc (doc_id, location) VALUES ('D1', 'C:\docs\scan1.jpg'), ('D2', 'scan2.jpg'), ('D3', ''), ('D4', '\\server\share\x\scan4.png');"
                cmd.ExecuteNonQuery()
            End Using
        End Using
        File.WriteAllText(dir & "/pub\second opinion\settings.ini", "[Locations]" & vbLf & "DatabasePath=" & dir & "/db" & vbLf)
        Environment.SetEnvironmentVariable("public", dir & "/pub")

        Using f As New MemoFullPathFix.Form1()
            f.Show()
            Assert.Equal("Database Path: " & dir & "/db", f.Controls("lblDatabasePath").Text)
            CType(f.Controls("Button1"), Button).PerformClick()
            Assert.Equal("Total Records: 4", f.Controls("lblTotalRecords").Text)
            Assert.Equal("Records Fixed: 2", f.Controls("lblFixed").Text)
        End Using

        Using c As New SqliteConnection("Data Source=" & dir & "/db/database.db")
            c.Open()
            Using cmd As SqliteCommand = c.CreateCommand()
                cmd.CommandText = "SELECT group_concat(doc_id || '=' || location, ' ') FROM xdoc"
                Assert.Equal("D1=scan1.jpg D2=scan2.jpg D3= D4=scan4.png", cmd.ExecuteScalar())
            End Using
        End Using
    End Sub

End Class
