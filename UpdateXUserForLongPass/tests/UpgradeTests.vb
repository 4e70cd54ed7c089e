' Runs UpdateXUserForLongPass.exe (it closes itself when the work is done) the way its code finds
' things: settings.ini and version.ini in $public/Second Opinion, the new host files in the current
' directory, and Program Files\Second Opinion, which is "Second Opinion" in the current directory
' here (this machine has no Program Files folder).
Public Class UpgradeTests
    Implements IDisposable

    ''' <summary>
    ''' Names of the five host files that DoTheWork copies from its working directory into Program
    ''' Files\Second Opinion once both tables are upgraded and the version is 156.
    ''' </summary>
    Shared ReadOnly HostFiles As String() = {"manager.exe", "socf0409.dll", "soconfig.exe", "somg0409.dll", "SONETManager.dll"}
    ''' <summary>
    ''' Each test instance gets its own folder, so tests cannot see each other's files.
    ''' </summary>
    ReadOnly root As String = Path.Combine(Path.GetTempPath(), "upd" & Path.GetRandomFileName().Replace(".", ""))
    ReadOnly pub As String = Path.Combine(root, "pub", "Second Opinion")
    ReadOnly db As String = Path.Combine(root, "db")

    ' A database from before version 157: narrower password and location.
    Public Sub New()
        Directory.CreateDirectory(pub)
        Directory.CreateDirectory(db)
        Directory.CreateDirectory(Path.Combine(root, "Second Opinion"))
        ' settings.ini goes in the public folder, which the updater searches first, and names db
        ' as DatabasePath.
        File.WriteAllText(Path.Combine(pub, "settings.ini"), "[Locations]" & vbLf & "DatabasePath=" & db & vbLf)
        Sql("CREATE TABLE xuser (userid VARCHAR(10) NOT NULL DEFAULT '', password VARCHAR(10) NOT NULL DEFAULT '');" &
            "CREATE TABLE xdoc (doc_id VARCHAR(24) NOT NULL DEFAULT '', location VARCHAR(15) NOT NULL DEFAULT '');" &
            "INSERT INTO xuser VALUES ('admin', 'secret'); INSERT INTO xdoc VALUES ('D1', 'scan0001.pdf');")
        ' The FoxPro table files that the upgrade backs up (the rows live in database.db here).
        For Each f In {"xuser.dbf", "xuser.cdx", "xuser.fpt", "xdoc.dbf", "xdoc.cdx", "xdoc.fpt"}
            ' Each file holds its own name, so a backup copy can be traced to its source. The .ver
            ' files come from SetVersions; every file must exist, or the backup's File.Copy throws
            ' and the process ends before any upgrade.
            File.WriteAllText(Path.Combine(db, f), f)
        Next
        For Each f In HostFiles
            ' root becomes the process's working directory, so these are the new files that get
            ' copied.
            File.WriteAllText(Path.Combine(root, f), "new " & f)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(root, True)
    End Sub

    Private Function Sql(ByVal text As String) As String
        Using c As New SqliteConnection("Data Source=" & Path.Combine(db, "database.db"))
            c.Open()
            Using cmd = c.CreateCommand()
                cmd.CommandText = text
                ' Joining a one-element array turns the scalar into text, and a null result
                ' becomes an empty string.
                Return String.Join("|", New Object() {cmd.ExecuteScalar()})
            End Using
        End Using
    End Function

    Private Function Schema() As String
        ' Every CREATE statement in one string, so two schemas can be compared as text.
        Return Sql("SELECT group_concat(sql, ';') FROM sqlite_master")
    End Function

    Private Sub SetVersions(ByVal xuser As Integer, ByVal xdoc As Integer, ByVal current As Integer)
        File.WriteAllText(Path.Combine(db, "xuser.ver"), "[Info]" & vbLf & "Version=" & xuser & vbLf)
        File.WriteAllText(Path.Combine(db, "xdoc.ver"), "[Info]" & vbLf & "Version=" & xdoc & vbLf)
        ' IsVersion reads Version from [Info] in each .ver file, and GetSOCurrentVersion reads
        ' CurrentVersion from [VersionInfo].
        File.WriteAllText(Path.Combine(pub, "version.ini"), "[VersionInfo]" & vbLf & "CurrentVersion=" & current & vbLf)
    End Sub

    Private Function Version(ByVal file As String) As String
        ' Reads the value of the first key in the section the updater uses for that kind of file.
        Return New IniFile.IniFile(file, False).GetKeys(If(file.EndsWith("version.ini"), "VersionInfo", "Info"))(0).Value
    End Function

    Private Sub RunUpdate()
        Dim p As New Process()
        p.StartInfo = New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UpdateXUserForLongPass.exe") & """") With {
            .WorkingDirectory = root, .UseShellExecute = False}
        ' public points at root/pub, so the updater's public folder becomes the pub field.
        p.StartInfo.EnvironmentVariables("public") = Path.Combine(root, "pub")
        p.Start()
        ' The form closes itself when the work ends, so a process still running after 60 seconds
        ' is killed and fails the assert.
        If Not p.WaitForExit(60000) Then p.Kill()
        Assert.True(p.HasExited, "still running (a message box?)")
    End Sub

    <Fact>
    Public Sub Version156DatabaseIsWidenedAndRaisedTo157()
        ' xuser 3 and xdoc 8 trigger both upgrades, which move them to 4 and 12. With the version
        ' at 156, the host files are then copied and version.ini is raised to 157.
        SetVersions(3, 8, 156)

        RunUpdate()

        Assert.Equal("VARCHAR(35)", Sql("SELECT type FROM pragma_table_info('xuser') WHERE name = 'password'"))
        Assert.Equal("VARCHAR(25)", Sql("SELECT type FROM pragma_table_info('xdoc') WHERE name = 'location'"))
        Assert.Equal("secret", Sql("SELECT password FROM xuser WHERE userid = 'admin'"))
        Assert.Equal("scan0001.pdf", Sql("SELECT location FROM xdoc WHERE doc_id = 'D1'"))
        Assert.Equal("4", Version(Path.Combine(db, "xuser.ver")))
        Assert.Equal("12", Version(Path.Combine(db, "xdoc.ver")))
        ' The backup is made before any upgrade, so it keeps the old version 3.
        Assert.Equal("3", Version(Path.Combine(db, "$beforeU157_xuser.ver")))
        Assert.Equal("xdoc.fpt", File.ReadAllText(Path.Combine(db, "$beforeU157_xdoc.fpt")))
        Assert.Equal("157", Version(Path.Combine(pub, "version.ini")))
        For Each f In HostFiles
            Assert.Equal("new " & f, File.ReadAllText(Path.Combine(root, "Second Opinion", f)))
        Next
    End Sub

    <Fact>
    Public Sub TablesNotAtTheOldVersionAreLeftAloneAndTheHostIsNotRaised()
        ' xuser is not 3 and xdoc is not 8, so no table is altered. Because xdoc is not 12, the
        ' copy step is skipped and 156 stays.
        SetVersions(4, 7, 156)
        Dim before As String = Schema()

        RunUpdate()

        Assert.Equal(before, Schema())
        Assert.Equal("4", Version(Path.Combine(db, "xuser.ver")))
        Assert.Equal("7", Version(Path.Combine(db, "xdoc.ver")))
        Assert.Equal("156", Version(Path.Combine(pub, "version.ini")))
        Assert.Empty(Directory.GetFiles(Path.Combine(root, "Second Opinion")))
    End Sub

End Class
