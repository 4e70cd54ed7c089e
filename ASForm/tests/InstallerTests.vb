' ASFormInstaller as a setup program runs it: Install with the installed assembly's path in the
' context, settings.ini and ASFormInstallTemp beside it, and the host's somerge.exe (stand-in).
Public Class InstallerTests
    Implements IDisposable

    ''' <summary>
    ''' A random folder name keeps each test apart; Dispose deletes it with everything the installer
    ''' wrote.
    ''' </summary>
    ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "asforminstall" & Path.GetRandomFileName().Replace(".", ""))

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub InstallCopiesIconsAndReplacesTablesKeepingABackup()
        Dim temp As String = Path.Combine(dir, "ASFormInstallTemp")
        Directory.CreateDirectory(Path.Combine(temp, "Icons", "asform"))
        Directory.CreateDirectory(Path.Combine(temp, "Database", "asform"))
        Directory.CreateDirectory(Path.Combine(dir, "db"))
        Directory.CreateDirectory(Path.Combine(dir, "docs", "Icons"))
        ' The installer reads settings.ini beside the installed assembly's path to find the
        ' database and document folders.
        File.WriteAllText(Path.Combine(dir, "settings.ini"), "[Locations]" & vbLf & "DatabasePath=" & Path.Combine(dir, "db") & vbLf & "DocumentPath=" & Path.Combine(dir, "docs") & vbLf)
        File.WriteAllText(Path.Combine(temp, "Icons", "asform", "asform.ico"), "icon")
        ' The expected result: the add-in's copy replaces db\clookup.dbf, the user's old file is
        ' kept as $clookup(1).dbf, and no append_clookup.dbf is left in db.
        File.WriteAllText(Path.Combine(temp, "Database", "asform", "append_clookup.dbf"), "addon")
        File.WriteAllText(Path.Combine(temp, "Database", "append_clookup.csvkeys"), "unique_id")
        File.WriteAllText(Path.Combine(dir, "db", "clookup.dbf"), "user")
        ' The installer's helper programs and libraries sit in the install folder beside the
        ' assembly path.
        For Each f In {"somerge.exe", "IniFile.dll", "INIFileParser.dll"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f), Path.Combine(dir, f))
        Next
        ' The code lower-cases the table files' paths (Windows ignores case): lower-case links name the same folders.
        Process.Start("ln", "-s ASFormInstallTemp """ & Path.Combine(dir, "asforminstalltemp") & """").WaitForExit()
        Process.Start("ln", "-s Database """ & Path.Combine(temp, "database") & """").WaitForExit()

        Dim installer As New ASFormInstaller()
        ' The assemblypath parameter is what gives the installer its install folder.
        installer.Context = New Configuration.Install.InstallContext(Path.Combine(dir, "install.log"), {"assemblypath=" & Path.Combine(dir, "ASForm.dll")})
        ' An empty state dictionary, as a setup program passes on a first install.
        installer.Install(New Hashtable())

        Assert.Equal("icon", File.ReadAllText(Path.Combine(dir, "docs", "Icons", "asform.ico")))
        Assert.Equal("addon", File.ReadAllText(Path.Combine(dir, "db", "clookup.dbf")))
        Assert.Equal("user", File.ReadAllText(Path.Combine(dir, "db", "$clookup(1).dbf")))
        Assert.False(File.Exists(Path.Combine(dir, "db", "append_clookup.dbf")))
    End Sub
End Class
