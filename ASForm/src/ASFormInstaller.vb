Imports System.IO
Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.Configuration
Imports System.Windows.Forms

''' <summary>
''' RunInstaller(True) lets installer tools find this class and call Install during setup.
''' </summary>
<RunInstaller(True)>
Public Class ASFormInstaller
    Inherits System.Configuration.Install.Installer

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Install sets this before anything reads it. GetSettingsINIPath and the merge launches use
    ''' its folder, so calling them first throws.
    ''' </summary>
    Public asformEXEFileInfo As FileInfo


    Public Sub New()
        MyBase.New()

        'This call is required by the Designer.
        InitializeComponent()

    End Sub

    'Installer overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

    ''' <summary>
    ''' Looks next to the installed assembly first, then in a fixed public folder. Returns an empty
    ''' string when neither holds the file or the assembly folder is missing.
    ''' </summary>
    Public Function GetSettingsINIPath() As String
        Dim pathINI As String = ""
        Dim assemblyFolder As String = asformEXEFileInfo.DirectoryName

        If Directory.Exists(assemblyFolder) Then
            pathINI = Path.Combine(assemblyFolder, "settings.ini")
            If File.Exists(pathINI) = False Then
                pathINI = "C:\users\public\second opinion\settings.ini"
                If File.Exists(pathINI) = False Then
                    pathINI = ""
                End If
            End If
        Else
            pathINI = ""
        End If
        Return pathINI

    End Function


    Public Overloads Overrides Sub Install(ByVal stateSaver As System.Collections.IDictionary)
        MyBase.Install(stateSaver)

        'Parameters
        Dim asformPath As String
        ' A missing parameter becomes an empty string, so every value except "1" runs the data and
        ' document update.
        Dim noDBInstall As String = CStr(Me.Context.Parameters("chkNoDB"))

        If noDBInstall <> "1" Then


            ' "assemblypath" is the standard installer context parameter holding the full path of
            ' this installed assembly.
            asformPath = Me.Context.Parameters("assemblypath")
            asformEXEFileInfo = New FileInfo(asformPath)

            'Get migration stage path
            Dim InstallPathTemp As String = Path.Combine(asformEXEFileInfo.DirectoryName, "ASFormInstallTemp")

            Dim settingsFile As String
            settingsFile = GetSettingsINIPath()

            If String.IsNullOrEmpty(settingsFile) Then
                Throw New Exception("Settings.ini could not be located. Please verifiy Second Opinion Professional is installed, then try again.")
            End If

            'Read custom paths
            Dim iniF As IniFile.IniFile = New IniFile.IniFile(settingsFile, False)
            Dim databasePath As String = ""
            Dim documentsPath As String = ""

            ' Key names are compared in lower case. If a key is absent its path stays empty, and
            ' the combined folders below become relative paths.
            Dim list = iniF.GetKeys("Locations")
            For Each item In list

                Select Case CStr(LCase(item.Name))
                    Case "databasepath"
                        databasePath = item.value
                    Case "documentpath"
                        documentsPath = item.value
                End Select
            Next

            'attach subfolders to base path
            Dim iconPath As String = Path.Combine(documentsPath, "Icons")
            Dim reportsPath As String = Path.Combine(documentsPath, "Reports")


            ' Expected layout is ASFormInstallTemp\<category>\<subfolder>\<files>. Only files two
            ' levels down are processed, and the category folder name picks the action.
            Dim subfolders() As String = Directory.GetDirectories(InstallPathTemp)
            For Each folderPath In subfolders
                Dim folderName As String = Dir(folderPath, FileAttribute.Directory)
                Dim folderSubfolders() As String = Directory.GetDirectories(folderPath)
                For Each subfolderPath In folderSubfolders
                    Dim folderFiles() As String = Directory.GetFiles(subfolderPath)
                    For Each fileName In folderFiles
                        Select Case folderName
                            Case "Icons"
                                ' Icons and reports replace existing files outright, with no
                                ' backup.
                                SafeFileCopy(fileName, Path.Combine(iconPath, Dir(fileName)), True)
                            Case "Reports"
                                SafeFileCopy(fileName, Path.Combine(reportsPath, Dir(fileName)), True)
                            Case "Database"
                                ' Per-file results are not checked. A failed table is reported by
                                ' its helper and the loop moves on.
                                DatabaseUpdateMigration(fileName, Path.Combine(databasePath, Dir(fileName)))
                            Case "DatabaseReports"
                                DatabaseUpdateInPlace(fileName, Path.Combine(databasePath, Dir(fileName)))

                        End Select
                    Next
                Next
            Next
        End If
    End Sub

    Private Sub DeleteDirectoryPlusChildren(ByVal path As String)
        'Recursively delete all sub folders and files
        If Directory.Exists(path) Then
            Directory.Delete(path, True)
        End If
    End Sub

    ''' <summary>
    ''' Acts only on a .dbf file. Its .cdx and .fpt companions are copied here with it, so when the
    ''' loop later reaches them directly, they return False.
    ''' </summary>
    Private Function DatabaseUpdateInPlace(ByVal sourceFile As String, ByVal destinationFile As String) As Boolean

        'Overwrite database file with the new definition, then merge the previous records into it.
        Try
            Dim sourceFI As New FileInfo(sourceFile)
            Dim sourceExtension As String = sourceFI.Extension.ToLower()
            ' The bundled .dbf is copied over the live table with the same name. For example,
            ' append_patients.dbf replaces append_patients.dbf in the database folder, after a
            ' backup.
            If sourceExtension = ".dbf" Then
                Dim destFI As New FileInfo(destinationFile)
                Dim destExtension As String = destFI.Extension.ToLower()

                'Get partial paths to copy each file type
                Dim sourcePath As String = sourceFI.FullName.ToLower().Replace(sourceExtension, "")
                Dim destPath = destFI.FullName.ToLower().Replace(destExtension, "")

                'Copy each file type over
                SafeDatabaseFileCopy(sourcePath & ".dbf", destPath & ".dbf", False)
                SafeDatabaseFileCopy(sourcePath & ".cdx", destPath & ".cdx", False)
                SafeDatabaseFileCopy(sourcePath & ".fpt", destPath & ".fpt", False)

                ' The key file sits one level above the bundled table, as
                ' <category>\append_patients.csvkeys. Its whole text is passed to the merge tool.
                Dim CSVKeys As String = GetCSVKeys(System.IO.Path.Combine(sourceFI.Directory.Parent.FullName, sourceFI.Name.ToLower.Replace(sourceExtension, ".csvkeys")))

                ' Worked example: destPath "c:\data\append_patients" minus "c:\data" gives
                ' "\append_patients". The source name is then "append_patients" and the target
                ' name is "patients". Both sides are lower-cased so the Replace matches.
                Dim relativePath As String = destPath.Replace(destFI.Directory.FullName.ToLower, "")
                Dim sourceRelativePath As String = relativePath.TrimStart(Path.DirectorySeparatorChar)
                Dim destRelativePath As String = sourceRelativePath.ToLower.Replace("append_", "")

                'Only migrate if we have something to migrate from
                Dim destDBFPath As String = System.IO.Path.Combine(destFI.Directory.FullName, destRelativePath)
                Dim sourceDBFPath As String = System.IO.Path.Combine(destFI.Directory.FullName, sourceRelativePath)

                ' Merge runs only when the table without the prefix already exists. Otherwise the
                ' prefixed copy is just deleted.
                If System.IO.File.Exists(destDBFPath & ".dbf") Then
                    Dim pInfo As New ProcessStartInfo(System.IO.Path.Combine(asformEXEFileInfo.DirectoryName, "somerge.exe"), "-TableSource=" & sourceRelativePath & " -TableTarget=" & destRelativePath & " -CSVKeys=" & CSVKeys)
                    Dim MigrationProcess As New Process With {
                        .StartInfo = pInfo
                    }
                    MigrationProcess.Start()
                    ' Waits so the merge finishes before its source files are deleted below.
                    MigrationProcess.WaitForExit()
                    Debug.WriteLine("Appended database " & sourceRelativePath & " from " & destRelativePath)
                End If

                'Then, delete temp/appendDB file
                System.IO.File.Delete(sourceDBFPath & ".dbf")
                System.IO.File.Delete(sourceDBFPath & ".cdx")
                System.IO.File.Delete(sourceDBFPath & ".fpt")

                Return True
            End If


            Return False
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Keeps the live table's records. The bundled definition goes into the append_ copy, the live
    ''' data is merged into it, and the result then replaces the live table.
    ''' </summary>
    Private Function DatabaseUpdateMigration(ByVal sourceFile As String, ByVal destinationFile As String) As Boolean


        'append any new data onto existing database file
        Try
            Dim sourceFI As New FileInfo(sourceFile)
            Dim sourceExtension As String = sourceFI.Extension.ToLower()
            If sourceExtension = ".dbf" Then
                Dim destFI As New FileInfo(destinationFile)
                Dim destExtension As String = destFI.Extension.ToLower()

                'Get partial paths to copy each file type
                Dim sourcePath = sourceFI.FullName.ToLower().Replace(sourceExtension, "")
                Dim destPath = destFI.FullName.ToLower().Replace(destExtension, "")

                'Copy each file type over
                SafeFileCopy(sourcePath & ".dbf", destPath & ".dbf", True)
                SafeFileCopy(sourcePath & ".cdx", destPath & ".cdx", True)
                SafeFileCopy(sourcePath & ".fpt", destPath & ".fpt", True)

                Dim CSVKeys As String = GetCSVKeys(System.IO.Path.Combine(sourceFI.Directory.Parent.FullName, sourceFI.Name.ToLower.Replace(sourceExtension, ".csvkeys")))

                Dim relativePath As String = destPath.Replace(destFI.Directory.FullName.ToLower, "")
                Dim sourceRelativePath As String = relativePath.TrimStart(Path.DirectorySeparatorChar)
                Dim destRelativePath As String = sourceRelativePath.ToLower.Replace("append_", "")

                'Only migrate if we have something to migrate from
                Dim destDBFPath As String = System.IO.Path.Combine(destFI.Directory.FullName, destRelativePath)
                Dim sourceDBFPath As String = System.IO.Path.Combine(destFI.Directory.FullName, sourceRelativePath)

                ' Direction is reversed from DatabaseUpdateInPlace: the live table is the source
                ' and the freshly copied append_ table is the target.
                If System.IO.File.Exists(destDBFPath & ".dbf") Then
                    'switch so we follow this same pattern:
                    'Copy Old DB to append_.dbf
                    'Migrate append_.dbf to OLD DB
                    Dim pInfo As New ProcessStartInfo(System.IO.Path.Combine(asformEXEFileInfo.DirectoryName, "somerge.exe"), "-TableSource=" & destRelativePath & " -TableTarget=" & sourceRelativePath & " -CSVKeys=" & CSVKeys)
                    Dim MigrationProcess As New Process With {
                        .StartInfo = pInfo
                    }
                    MigrationProcess.Start()
                    MigrationProcess.WaitForExit()
                    If MigrationProcess.ExitCode <> 0 Then
                        Throw New Exception("Merge of " & destRelativePath & " into " & sourceRelativePath & " failed with exit code " & MigrationProcess.ExitCode)
                    End If
                    Debug.WriteLine("Appended database " & sourceRelativePath & " from " & destRelativePath)
                End If

                'Then, move the merged append file over the old database file
                SafeDatabaseFileCopy(sourceDBFPath & ".dbf", destDBFPath & ".dbf", True)
                SafeDatabaseFileCopy(sourceDBFPath & ".cdx", destDBFPath & ".cdx", True)
                SafeDatabaseFileCopy(sourceDBFPath & ".fpt", destDBFPath & ".fpt", True)

                Return True
            End If
            Return False
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns an empty string when the file is missing or cannot be read.
    ''' </summary>
    Private Function GetCSVKeys(ByVal file As String) As String
        Try
            Dim csvKey As String = ""
            If System.IO.File.Exists(file) Then
                csvKey = System.IO.File.ReadAllText(file)
            Else
                'do nothing
            End If
            Debug.WriteLine("CSVKeys for file " & file & " are determined to be " & csvKey)
            Return csvKey
        Catch ex As Exception
            Debug.WriteLine(ex.ToString)
            Return ""
        End Try

    End Function


    ''' <summary>
    ''' Returns False when the source does not exist, for example a table without an .fpt file. The
    ''' exceptions thrown below are caught here, so the caller gets False rather than an exception.
    ''' </summary>
    Private Function SafeDatabaseFileCopy(ByVal sourceFile As String, ByVal destinationFile As String, ByVal deleteSourceFileOnSuccess As Boolean) As Boolean
        Try
            If File.Exists(sourceFile) Then

                'Be careful and backup existing DB file before overwriting with new default definition, even if we allow database or reports to switch with update
                Dim FI As New FileInfo(destinationFile)
                If File.Exists(destinationFile) Then
                    ' If the backup fails, the overwrite does not happen, which leaves the
                    ' existing file intact.
                    If CreateFileBackup(destinationFile, "$") = False Then
                        Throw New Exception("Unable to create backup of " & destinationFile)
                    End If
                End If

                'Perform actual copy
                If SafeFileCopy(sourceFile, destinationFile, True) = False Then
                    'If we can't replace a database file with the proper version for the family, we should halt the install NOW to avoid later problems.
                    MsgBox("Automatic replace of file: " & Environment.NewLine & vbTab & sourceFile & Environment.NewLine & _
                    vbTab & " To: " & Environment.NewLine & vbTab & destinationFile & Environment.NewLine & "failed. Manually replace the files after install is complete.")
                    Throw New Exception("Unable to overwrite file " + destinationFile)
                End If

                If deleteSourceFileOnSuccess Then
                    Debug.WriteLine("Deleting file " & sourceFile)
                    File.Delete(sourceFile)
                End If
                Return True
            End If
            Return False
        Catch ex As Exception
            Debug.WriteLine(ex.ToString)
            Return False
        End Try


    End Function

    'Backups should not be overwritten, ever. An installer that overwites your custom stuff is bad.
    Private Function CreateFileBackup(ByVal sourceFile As String, ByVal backupFilePrefix As String) As Boolean
        Try
            Dim incrementing As Integer = 1
            Dim tryAgain As Boolean = True
            Dim sourceFI As New FileInfo(sourceFile)
            ' The backup always gets a number, because the loop starts from the existing source
            ' path. For example, patients.dbf with prefix "$" becomes $patients(1).dbf, then
            ' $patients(2).dbf if that exists.
            Dim backupFI As New FileInfo(System.IO.Path.Combine(sourceFI.DirectoryName, backupFilePrefix & sourceFI.Name))


            Dim testPath As String = sourceFile
            With backupFI
                Do While File.Exists(testPath)
                    testPath = Path.Combine(.DirectoryName, .Name.Replace(.Extension, "(" & CStr(incrementing) & ")") & .Extension)
                    incrementing += 1
                Loop
            End With
            ' Copy does not overwrite, so an earlier backup is never replaced.
            File.Copy(sourceFile, testPath, False)
            Debug.WriteLine("Backing up file " & sourceFile & " to " & testPath)
            Return True
        Catch ex As Exception
            Debug.WriteLine(ex.ToString)
            Return False
        End Try

    End Function


    Private Function EditRegistryByFile(ByVal file As String) As Boolean
        'Check if file is for proper bit architecture, and run it if true.
        Dim strRegFileName As String = ""
        Try


            Dim KeyExtension As String = If(Environment.Is64BitOperatingSystem, "_x64", "_x32")

            strRegFileName = Dir(file)
            If strRegFileName.ToLower.Contains(KeyExtension) Then
                Dim myProcess As New Process
                Dim startInfo As New ProcessStartInfo()
                startInfo.FileName = "regedit"
                startInfo.Arguments = """" & file & """" 'filename & example: "\\reg\test1.reg"
                myProcess.StartInfo = startInfo
                myProcess.Start()
                myProcess.WaitForExit()
                Debug.WriteLine("Added registry entries from file " & file)
                Return True
            End If
            Return False
        Catch ex As Exception
            Debug.WriteLine(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns False when the source is missing, or when the destination exists and overWrite is
    ''' False. Replacing deletes the destination before copying, so a failed copy leaves no
    ''' destination file.
    ''' </summary>
    Private Function SafeFileCopy(ByVal sourceFile As String, ByVal destinationFile As String, ByVal overWrite As Boolean) As Boolean
        'Check both Files first
        Dim copyStatus As String = "Copied"
        Try
            If File.Exists(sourceFile) Then

                Dim sourceFI As New FileInfo(sourceFile)
                Dim destFI As New FileInfo(destinationFile)
                If destFI.Exists Then
                    If overWrite Then
                        'The main issue is that there's no "Skip" option - This was intentional as this form installer is to force
                        'update or replace config files and database entries.
                        'If you want to run migrations or keep your existing files, then don't run this form.
                        'You should run an MSI update that works with current versions of the software installed and supports detection/update
                        'Clean installs should use a fresh Microsoft Windows install OR uninstall all existing copies if there are changes,
                        'add/remove features.
                        File.Delete(destinationFile)
                        copyStatus = "Replaced"
                    Else
                        'Overwrite is turned off, if we get here.
                        Return False
                    End If
                End If

                File.Copy(sourceFile, destinationFile)
                Debug.WriteLine(copyStatus & " file " & sourceFile & " to " & destinationFile)
                Return True
            End If
            Return False
        Catch ex As Exception
            Debug.WriteLine(ex.ToString)
            Return False
        End Try

    End Function
End Class
