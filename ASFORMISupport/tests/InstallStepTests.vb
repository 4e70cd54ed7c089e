Imports System.Runtime.InteropServices
Imports Microsoft.Win32

' Runs ASFORMISupport.exe (all its work is in Form1_Load, which ends the process) in a run folder
' laid out where its code looks: progDir "C:\Program Files (x86)\Second Opinion\" is a folder of
' that name in the current directory. Windows' file names ignore case and the code lowers the
' paths of the table files, so the lowered names are links to the same folders.
Public Class InstallStepTests
    Implements IDisposable
    Const ProgDir As String = "C:\Program Files (x86)\Second Opinion\"
    ReadOnly bin As String = AppDomain.CurrentDomain.BaseDirectory
    ReadOnly root As String = Path.Combine(Path.GetTempPath(), "asf" & Path.GetRandomFileName().Replace(".", ""))
    ReadOnly temp As String = Path.Combine(root, ProgDir, "ASFormInstallTemp")
    ReadOnly db As String = Path.Combine(root, "db")
    ReadOnly docs As String = Path.Combine(root, "docs")

    <DllImport("libc")>
    Private Shared Function symlink(ByVal target As String, ByVal link As String) As Integer
    End Function

    Public Sub New()
        For Each d In {"Icons", "Reports", "Registry", "Database", "DatabaseReports"}
            Directory.CreateDirectory(Path.Combine(temp, d, "asform"))
        Next
        Directory.CreateDirectory(db)
        Directory.CreateDirectory(Path.Combine(docs, "Icons"))
        Directory.CreateDirectory(Path.Combine(docs, "Reports"))
        File.WriteAllText(Path.Combine(root, ProgDir, "settings.ini"), "[Locations]" & vbLf & "DatabasePath=" & db & vbLf & "DocumentPath=" & docs & vbLf)
        symlink(ProgDir, Path.Combine(root, ProgDir.ToLower()))
        symlink("ASFormInstallTemp", Path.Combine(root, ProgDir, "asforminstalltemp"))
        symlink("Database", Path.Combine(temp, "database"))
        symlink("DatabaseReports", Path.Combine(temp, "databasereports"))
        ' somerge.exe: Mono checks the drive-less path /Program Files (x86)/..., then runs the one
        ' in the current directory.
        For Each target In {Path.Combine(root, ProgDir), "/Program Files (x86)/Second Opinion"}
            Directory.CreateDirectory(target)
            For Each f In {"somerge.exe", "IniFile.dll", "INIFileParser.dll"}
                File.Copy(Path.Combine(bin, f), Path.Combine(target, f), True)
            Next
        Next
        File.Copy(Path.Combine(bin, "regedit.exe"), Path.Combine(root, "regedit.exe"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(root, True)
    End Sub

    Private Sub Put(ByVal category As String, ByVal name As String, ByVal text As String)
        File.WriteAllText(Path.Combine(temp, category, "asform", name), text)
    End Sub

    Private Function Text(ByVal name As String) As String
        Return File.ReadAllText(Path.Combine(db, name))
    End Function

    Private Sub RunInstallStep()
        Dim p As New Process()
        p.StartInfo = New ProcessStartInfo("mono", """" & Path.Combine(bin, "ASFORMISupport.exe") & """") With {
            .WorkingDirectory = root, .UseShellExecute = False, .RedirectStandardOutput = True}
        p.Start()
        Dim output As String = p.StandardOutput.ReadToEnd()
        If Not p.WaitForExit(60000) Then p.Kill()
        Assert.True(p.HasExited, "still running (a message box?): " & output)
    End Sub

    <Fact>
    Public Sub EachCategoryLandsWhereItBelongs()
        Put("Icons", "asform.ico", "icon")
        Put("Reports", "asform.frx", "report")
        Put("Registry", "asform_x64.reg", "REGEDIT4" & vbLf & "[HKEY_CURRENT_USER\Software\ASFormISupportTests]" & vbLf & """Arch""=""x64""")
        Put("Registry", "asform_x32.reg", "REGEDIT4" & vbLf & "[HKEY_CURRENT_USER\Software\ASFormISupportTests]" & vbLf & """Arch""=""x32""")
        Put("Database", "append_clookup.dbf", "addon")
        File.WriteAllText(Path.Combine(temp, "Database", "append_clookup.csvkeys"), "unique_id")
        File.WriteAllText(Path.Combine(db, "clookup.dbf"), "user")
        File.WriteAllText(Path.Combine(db, "$clookup(1).dbf"), "older")
        Put("DatabaseReports", "append_reports.dbf", "addon")
        File.WriteAllText(Path.Combine(db, "reports.dbf"), "user")

        RunInstallStep()

        Assert.Equal("icon", File.ReadAllText(Path.Combine(docs, "Icons", "asform.ico")))
        Assert.Equal("report", File.ReadAllText(Path.Combine(docs, "Reports", "asform.frx")))
        Using key = Registry.CurrentUser.OpenSubKey("Software\ASFormISupportTests")
            Assert.Equal("x64", key.GetValue("Arch"))
        End Using
        Registry.CurrentUser.DeleteSubKeyTree("Software\ASFormISupportTests")
        ' Database: the merged add-on copy replaces the user's table, which is kept as the next backup.
        Assert.Equal("addon", Text("clookup.dbf"))
        Assert.Equal("older", Text("$clookup(1).dbf"))
        Assert.Equal("user", Text("$clookup(2).dbf"))
        ' DatabaseReports: merged into the user's table in place; the add-on copy goes.
        Assert.Equal("user", Text("reports.dbf"))
        Assert.Equal({"$clookup(1).dbf", "$clookup(2).dbf", "clookup.dbf", "reports.dbf"},
                     Directory.GetFiles(db).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal))
    End Sub

    <Fact>
    Public Sub TablesTheUserLacksAreInstalledOrDropped()
        Put("Database", "append_clookup.dbf", "addon")
        Put("Database", "append_clookup.fpt", "memo")
        Put("DatabaseReports", "append_reports.dbf", "addon")

        RunInstallStep()

        Assert.Equal("addon", Text("clookup.dbf"))
        Assert.Equal("memo", Text("clookup.fpt"))
        Assert.Equal({"clookup.dbf", "clookup.fpt"}, Directory.GetFiles(db).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
    End Sub

End Class
