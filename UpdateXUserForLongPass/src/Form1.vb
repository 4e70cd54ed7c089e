' Upgrades a FoxPro table database in place and then replaces program files, all on a background
' thread started once the form loads. Form1_Load finds settings.ini, reads the database folder
' from its Locations section and starts DoTheWork. DoTheWork backs up the xuser and xdoc table
' files and runs each schema upgrade only when that table's .ver file holds the expected old
' version. It copies new program files only when both tables and version.ini show the expected
' versions. Progress text and the final close go to the UI thread through SetLabel and CloseMe.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading


Public Class Form1
    ''' <summary>
    ''' These delegate types let the worker thread call SetLabel and CloseMe again through
    ''' Control.Invoke.
    ''' </summary>
    Delegate Sub SetLabelCallback(ByVal val As String)
    Delegate Sub Close_Me()

    ''' <summary>
    ''' Filled from the Locations section of settings.ini before the thread starts; every table,
    ''' backup and .ver path is built from it.
    ''' </summary>
    Dim databasePath As String = ""
    Dim progDir As String = ""
    ''' <summary>
    ''' Set by GetSettingsAndVersionINIPath together with progDir and the two ini paths below.
    ''' </summary>
    Dim userPublicSecondOpinionDir As String = ""
    Dim versionINIPath As String = ""
    Dim settingsINIPath As String = ""

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must run first: it fills settingsINIPath and versionINIPath, and an empty
        ' settingsINIPath means neither candidate file exists.
        GetSettingsAndVersionINIPath()

        If String.IsNullOrEmpty(settingsINIPath) Then
            ' The End that follows stops the whole process, so the worker thread never starts
            ' without a settings file.
            MsgBox("Settings.ini could not be located. Please verifiy Second Opinion Professional is installed, then try again.")
            End 'exit
        End If

        Dim settingsIni As IniFile.IniFile = New IniFile.IniFile(settingsINIPath, False)
        Dim documentPath As String = ""

        ' Key names are lowercased before matching, so the match ignores case; if a key appears
        ' twice, the later value wins.
        Dim locations As ArrayList = settingsIni.GetKeys("Locations")
        For Each locationKey In locations
            Select Case LCase(locationKey.Name)
                Case "databasepath" : databasePath = locationKey.value
                Case "documentpath" : documentPath = locationKey.value
            End Select
        Next

        'Start thread
        Dim theThread As Threading.Thread = New Threading.Thread(AddressOf DoTheWork)
        ' As a background thread it will not keep the process alive on its own, and the form
        ' thread stays free to repaint the progress label.
        theThread.IsBackground = True
        theThread.Start()
    End Sub

    Private Sub SetLabel(ByVal val As String)
        'Form in different thread use custom thread safe delegate SetLabelCallback 
        If Me.Label1.InvokeRequired Then
            ' From the worker thread this calls the same method again on the form's thread, and
            ' Invoke blocks until the label is set.
            Dim d As New SetLabelCallback(AddressOf SetLabel)
            Me.Invoke(d, New Object() {val})
        Else
            Me.Label1.Text = val
        End If
    End Sub
    Private Function GetErrorMessage(ByVal ex As System.Exception) As String
        ' Both schema upgrades open the tables with Exclusive=yes, so this message points at other
        ' users holding the tables open.
        Return "Unable to proceed without an exclusive lock on the database. " & _
            "Please ensure that no users are running Second Opinion Document Manager before retrying." & vbCrLf + vbCrLf & _
            "Debug info: " & vbCrLf & _
            ex.Message
    End Function

    ''' <summary>
    ''' Widens xdoc.location to 25 characters by adding a C(25) column, copying the values, dropping
    ''' the old column and renaming the new one. The copy must run before the drop or the data is
    ''' lost. On success it stamps xdoc.ver with 12; any failure shows the lock message and returns
    ''' False, and the .ver file keeps its old value.
    ''' </summary>
    Private Function UpgradeXDOCWithLocationAsChar25() As Boolean
        Try

            Dim myConnection As ADODB.Connection
            ' SourceType=DBF treats the database folder as free tables, and Exclusive=yes opens
            ' them without sharing.
            Dim strCon As String = "Driver={Microsoft Visual FoxPro Driver};UID=;PWD=;SourceDB=" & databasePath & ";SourceType=DBF;Exclusive=yes;BackgroundFetch=Yes;Collate=Machine;Null=No;Deleted=Yes;"

            If myConnection Is Nothing Then
                myConnection = New ADODB.Connection()
                myConnection.Open(strCon, "", "", -1)
            End If

            'the following commands MUST be run in an exclusive mode to bypass a bug in the ADODB visual foxpro driver.

            'enable exclusive mode.
            myConnection.Execute("Set Exclusive On;")

            'Pack so no deleted records come through since ADO doesn't respect "set deleted on"
            SetLabel("Packing xdoc")
            ' PACK permanently removes the rows marked deleted before the structure changes.
            myConnection.Execute("PACK XDOC.DBF;")

            'Update xdoc.location to read 25 characters
            SetLabel("Adding location2 to xdoc")
            myConnection.Execute("alter table xdoc add column location2 C(25)")

            SetLabel("Copying location to location2 in xdoc")
            myConnection.Execute("UPDATE xdoc SET location2=location")

            SetLabel("Droping location in xdoc")
            myConnection.Execute("ALTER TABLE xdoc DROP COLUMN location")

            SetLabel("Renaming location2 to location in xdoc")
            myConnection.Execute("alter table xdoc rename column location2 to location")

            ' The version stamp is written only after every ALTER succeeded, and its result
            ' becomes this method's result.
            Return UpdateTableVersion("xdoc", 12)
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Widens xuser.password in place to C(35) with one ALTER COLUMN after packing, then stamps
    ''' xuser.ver with 4.
    ''' </summary>
    Private Function UpgradeXUSERWithPasswordAsChar35() As Boolean
        Try

            Dim myConnection As ADODB.Connection
            Dim strCon As String = "Driver={Microsoft Visual FoxPro Driver};UID=;PWD=;SourceDB=" & databasePath & ";SourceType=DBF;Exclusive=yes;BackgroundFetch=Yes;Collate=Machine;Null=No;Deleted=Yes;"

            If myConnection Is Nothing Then
                myConnection = New ADODB.Connection()
                myConnection.Open(strCon, "", "", -1)
            End If

            'the following commands MUST be run in an exclusive mode to bypass a bug in the ADODB visual foxpro driver.

            'enable exclusive mode.
            myConnection.Execute("Set Exclusive On;")

            'Pack so no deleted records come through since ADO doesn't respect "set deleted on"
            SetLabel("Packing xuser")
            myConnection.Execute("PACK xuser.DBF;")

            SetLabel("Set password field to 35 chars in xuser")
            myConnection.Execute("alter table xuser alter column password C(35)")

            Return UpdateTableVersion("xuser", 4)
        Catch ex As Exception
            MessageBox.Show(GetErrorMessage(ex))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads Version from the Info section of databasePath\table.ver and compares it with the
    ''' expected number. For example, xuser.ver holding Version=3 makes IsVersion("xuser", 3) True.
    ''' A missing key leaves -1, and a read error shows a message and returns False.
    ''' </summary>
    Private Function IsVersion(ByVal table As String, ByVal version As Integer)
        Try
            Dim tableVersionPath As String = Path.Combine(databasePath, table & ".ver")
            Dim table_version As Integer = -1

            Dim versionIni As IniFile.IniFile = New IniFile.IniFile(tableVersionPath, False)
            Dim infos As ArrayList = versionIni.GetKeys("Info")
            For Each info In infos
                Select Case LCase(info.Name)
                    ' The late-bound value is converted to Integer, so a non-numeric value throws
                    ' and is caught below.
                    Case "version" : table_version = info.value
                End Select
            Next

            Return table_version = version
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Writes the new number into the Info section of the table's .ver file and saves it back to
    ''' the same path, returning True only if both steps finish.
    ''' </summary>
    Private Function UpdateTableVersion(ByVal table As String, ByVal version As Integer)
        Try
            SetLabel("Updating " & table & " version")
            Dim tableVersionPath As String = Path.Combine(databasePath, table & ".ver")
            Dim versionIni As IniFile.IniFile = New IniFile.IniFile(tableVersionPath, False)
            versionIni.SaveValue("Version", "Info", version.ToString)
            versionIni.Save(tableVersionPath)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Reads CurrentVersion from the VersionInfo section of version.ini, returning -1 when the key
    ''' is absent.
    ''' </summary>
    Private Function GetSOCurrentVersion() As Integer
        Try
            SetLabel("Getting Second Opinion version info")
            Dim versionIni As IniFile.IniFile = New IniFile.IniFile(versionINIPath, False)
            Dim _currentVersion As Integer = -1
            Dim versions As ArrayList = versionIni.GetKeys("VersionInfo")
            For Each version In versions
                Select Case LCase(version.Name)
                    Case "currentversion" : _currentVersion = version.value
                End Select
            Next

            Return _currentVersion
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Sub UpdateVersionINI()
        Try
            Dim currentVersion As Integer = GetSOCurrentVersion()

            ' Only a recorded 156 is moved to 157, so running again after a successful update
            ' changes nothing.
            If currentVersion = 156 Then
                SetLabel("Updating Second Opinion version info")
                Dim versionIni As IniFile.IniFile = New IniFile.IniFile(versionINIPath, False)
                versionIni.SaveValue("CurrentVersion", "VersionInfo", "157")
                versionIni.Save(versionINIPath)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the background thread in a fixed order: back up, upgrade tables, copy program files,
    ''' close the form. The working directory is captured first because it is the source of the
    ''' program files.
    ''' </summary>
    Private Sub DoTheWork()
        Dim FEDirectory As String = System.Environment.CurrentDirectory
        Dim SOProgramDir As String = GetProgFileDirectory()

        'back up current database files under new names.
        Try
            Dim strDatabaseDirectory As String = databasePath
            ' Backups are skipped per table once the $beforeU157 .dbf copy exists, so a later run
            ' never overwrites the first pre-upgrade backup. The .dbf, .cdx, .fpt and .ver are
            ' copied as a set.
            If Not File.Exists(Path.Combine(strDatabaseDirectory, "$beforeU157_xuser.dbf")) Then
                File.Copy(Path.Combine(strDatabaseDirectory, "xuser.dbf"), Path.Combine(strDatabaseDirectory, "$beforeU157_xuser.dbf"), False)
                File.Copy(Path.Combine(strDatabaseDirectory, "xuser.cdx"), Path.Combine(strDatabaseDirectory, "$beforeU157_xuser.cdx"), False)
                File.Copy(Path.Combine(strDatabaseDirectory, "xuser.fpt"), Path.Combine(strDatabaseDirectory, "$beforeU157_xuser.fpt"), False)
                File.Copy(Path.Combine(strDatabaseDirectory, "xuser.ver"), Path.Combine(strDatabaseDirectory, "$beforeU157_xuser.ver"), False)
            End If

            If Not File.Exists(Path.Combine(strDatabaseDirectory, "$beforeU157_xdoc.dbf")) Then
                File.Copy(Path.Combine(strDatabaseDirectory, "xdoc.dbf"), Path.Combine(strDatabaseDirectory, "$beforeU157_xdoc.dbf"), False)
                File.Copy(Path.Combine(strDatabaseDirectory, "xdoc.cdx"), Path.Combine(strDatabaseDirectory, "$beforeU157_xdoc.cdx"), False)
                File.Copy(Path.Combine(strDatabaseDirectory, "xdoc.fpt"), Path.Combine(strDatabaseDirectory, "$beforeU157_xdoc.fpt"), False)
                File.Copy(Path.Combine(strDatabaseDirectory, "xdoc.ver"), Path.Combine(strDatabaseDirectory, "$beforeU157_xdoc.ver"), False)

            End If
        Catch ex As Exception
            ' Without a backup the following End stops the process here, before any table is
            ' altered.
            MessageBox.Show(ex.Message)
            End
        End Try

        'Upgrade
        If IsVersion("xuser", 3) Then UpgradeXUSERWithPasswordAsChar35()
        ' Each upgrade is gated on its own old version, so a table upgraded on an earlier run is
        ' left alone; for example, xuser at 4 and xdoc at 8 upgrades only xdoc.
        If IsVersion("xdoc", 8) Then UpgradeXDOCWithLocationAsChar25()

        'update files
        If IsVersion("xuser", 4) And IsVersion("xdoc", 12) And GetSOCurrentVersion = "156" Then

            ' This block is reached only when both tables have their new versions and version.ini
            ' reads 156; each copy overwrites the installed file.
            Try
                File.Copy(Path.Combine(FEDirectory, "manager.exe"), Path.Combine(SOProgramDir, "manager.exe"), True)
                File.Copy(Path.Combine(FEDirectory, "socf0409.dll"), Path.Combine(SOProgramDir, "socf0409.dll"), True)
                File.Copy(Path.Combine(FEDirectory, "soconfig.exe"), Path.Combine(SOProgramDir, "soconfig.exe"), True)
                File.Copy(Path.Combine(FEDirectory, "somg0409.dll"), Path.Combine(SOProgramDir, "somg0409.dll"), True)
                File.Copy(Path.Combine(FEDirectory, "SONETManager.dll"), Path.Combine(SOProgramDir, "SONETManager.dll"), True)

                ' Version.ini is updated last, only after all five copies succeeded; a failed copy
                ' skips it.
                UpdateVersionINI()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

        ' Reached on every path that does not end the process, including failed upgrades.
        CloseMe()
    End Sub

    ''' <summary>
    ''' Like SetLabel, this moves to the form's thread because Close must run there.
    ''' </summary>
    Private Sub CloseMe()
        'Form in different thread use custom thread safe delegate Close_Me 
        If Me.InvokeRequired Then
            Dim d As New Close_Me(AddressOf CloseMe)
            Me.Invoke(d)
        Else
            Me.Close()
        End If
    End Sub

    Public Function GetProgFileDirectory() As String
        ' On a 64-bit system, a 32-bit process gets the x86 Program Files folder here.
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles), "Second Opinion")
    End Function

    ''' <summary>
    ''' Starts the file without the shell, blocks until it exits, then releases the Process; it
    ''' returns True whenever Start and WaitForExit do not throw.
    ''' </summary>
    Public Function RunProcess(ByVal filePath As String) As Boolean
        Dim procRun As New Process()
        procRun.StartInfo.FileName = filePath
        procRun.StartInfo.UseShellExecute = False
        procRun.StartInfo.RedirectStandardOutput = True
        procRun.StartInfo.RedirectStandardError = True

        procRun.Start()
        procRun.WaitForExit()
        procRun.Close()

        Return True
    End Function

    ''' <summary>
    ''' Each ini file is looked for first under the folder named by the PUBLIC environment variable,
    ''' then in the program folder; its path is set to empty when neither file exists.
    ''' </summary>
    Public Sub GetSettingsAndVersionINIPath()
        progDir = GetProgFileDirectory()
        userPublicSecondOpinionDir = Path.Combine(Environment.GetEnvironmentVariable("public"), "Second Opinion")

        'Check settings.ini
        settingsINIPath = Path.Combine(userPublicSecondOpinionDir, "settings.ini")

        If Not File.Exists(settingsINIPath) Then
            settingsINIPath = Path.Combine(progDir, "settings.ini")
            If Not File.Exists(settingsINIPath) Then
                settingsINIPath = ""
            End If
        End If

        'Check version.ini
        versionINIPath = Path.Combine(userPublicSecondOpinionDir, "version.ini")

        If Not File.Exists(versionINIPath) Then
            versionINIPath = Path.Combine(progDir, "version.ini")
            If Not File.Exists(versionINIPath) Then
                versionINIPath = ""
            End If
        End If
    End Sub

End Class
