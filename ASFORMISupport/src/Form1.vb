Imports System.IO
Public Class Form1

    ''' <summary>
    ''' Both the settings lookup and the somerge.exe path are built from this folder.
    ''' </summary>
    Dim progDir As String = If(Environment.Is64BitOperatingSystem, "C:\Program Files (x86)\Second Opinion\", "C:\Program Files\Second Opinion\")

    ''' <summary>
    ''' All the work runs in Load and ends with End, so the form is never shown.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' GetDirectories below throws if this folder is missing, and nothing in this handler
        ' catches it.
        Dim tempDir As String = Path.Combine(Me.progDir, "ASFormInstallTemp")
        'careful with the folder...be sure we haven't removed it

        'get db paths
        Dim settingsIni As String = GetSettingsINIPath()
        If String.IsNullOrEmpty(settingsIni) Then
            ' End quits the process at once, so no later step runs.
            MsgBox("Settings.ini could not be located. Please verifiy Second Opinion Professional is installed, then try again.")
            End
        End If

        Dim ini As New IniFile.IniFile(settingsIni, False)

        Dim dbPath As String = ""
        Dim docPath As String = ""

        ' Key names compare case-insensitively. If a key is missing, its path stays empty and
        ' Path.Combine gives a relative "Icons" or "Reports" resolved against the current
        ' directory.
        For Each key In ini.GetKeys("Locations")
            Select Case LCase(key.Name)
                Case "databasepath"
                    dbPath = key.value
                Case "documentpath"
                    docPath = key.value
            End Select
        Next

        'for copying the reports we need to pay attention because several files go next to the db
        'while a couple folders are one level down in the docPath, reports, icons
        'Here we will bind together the pieces so we can take care of them up front
        Dim iconsDir As String = Path.Combine(docPath, "Icons")
        Dim reportsDir As String = Path.Combine(docPath, "Reports")

        'temp file names vs. names they're to become

        Dim directories() As String = IO.Directory.GetDirectories(tempDir)

        For Each tempFolderDir As String In directories

            ' Dir with the Directory attribute yields the folder's own name, which picks the
            ' handler below.
            Dim originalFolderName As String = Dir(tempFolderDir, FileAttribute.Directory)

            'handle the icons and reports
            Dim subfolders() As String = IO.Directory.GetDirectories(tempFolderDir)
            For Each subfolder As String In subfolders

                'if it's a folder handle the files from it
                'it could be icons or reports

                Dim files() As String = IO.Directory.GetFiles(subfolder)
                For Each file As String In files

                    ' String cases compare exactly, including case, so any other folder name
                    ' is skipped.
                    Select Case originalFolderName
                        Case "Icons"
                            ' Dir(file) keeps only the file name, so subfolders are flattened
                            ' and a later file with the same name replaces an earlier one.
                            SafeFileCopy(file, Path.Combine(iconsDir, Dir(file)), True)
                        Case "Reports"
                            SafeFileCopy(file, Path.Combine(reportsDir, Dir(file)), True)
                        Case "Registry"
                            EditRegistryByFile(file)
                        Case "Database"
                            DatabaseUpdateMigration(file, Path.Combine(dbPath, Dir(file)))
                        Case "DatabaseReports"
                            DatabaseUpdateInPlace(file, Path.Combine(dbPath, Dir(file)))
                    End Select

                Next
            Next

        Next

        End

    End Sub

#Region " Utility "

    ''' <summary>
    ''' Safely returns the progDir\settings.ini. 
    ''' This is not just for function, but to retrieve the file path for those cases 
    ''' where it doesn't already exist. 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetSettingsINIPath() As String
        Dim settingsINI As String = ""

        ' The public fallback is tried only when progDir exists; otherwise an empty string is
        ' returned.
        If Directory.Exists(Me.progDir) Then
            settingsINI = Path.Combine(Me.progDir, "settings.ini")
            If Not File.Exists(settingsINI) Then
                'try all users
                settingsINI = "C:\users\public\second opinion\settings.ini"
                If Not File.Exists(settingsINI) Then
                    settingsINI = ""
                End If
            End If
        Else
            settingsINI = ""
        End If

        Return settingsINI
    End Function

    ''' <summary>
    ''' Deletes the folder specified, including all of its contents, including child folders
    ''' </summary>
    ''' <param name="path">Full Path, folder to delete, this folder will be deleted</param>
    ''' <remarks></remarks>
    Private Sub DeleteDirectoryPlusChildren(ByVal path As String)
        If IO.Directory.Exists(path) Then
            IO.Directory.Delete(path, True)
        End If
    End Sub

#Region " Database Handling "

    ''' <summary>
    '''  to be used for "DatabaseReports" 
    ''' Appends data from the source file into the data for the destination file
    ''' The user's files in the destination file wins in the case of duplicate keys
    ''' copies the general source file's base structure with the user's data appended
    ''' Should be applied only to databases that the user has the right to modify, reports, etc ... 
    ''' </summary>
    ''' <param name="sourceFile"></param>
    ''' <param name="destinationFile"></param>
    ''' <returns></returns>
    ''' <remarks>Usage requires csvkeys file</remarks>
    Private Function DatabaseUpdateInPlace(ByVal sourceFile As String, ByVal destinationFile As String) As Boolean
        Try
            'Right now this deals with database related files dbf, cdx, etc..,
            'based on file extensions
            Dim fi As New IO.FileInfo(sourceFile)
            Dim extension As String = fi.Extension.ToLower()
            Select Case extension
                Case ".dbf"
                    Dim destinationFI = New IO.FileInfo(destinationFile)
                    Dim destinationExtension As String = destinationFI.Extension.ToLower
                    'for our purposes these are truncated to paths without extensions
                    Dim sourcePath As String = fi.FullName.ToLower.Replace(extension, "")
                    ' Replace strips every occurrence of the extension from the lowered path,
                    ' not only the end, so folder names must not contain it.
                    Dim destinationPath As String = destinationFI.FullName.ToLower.Replace(destinationExtension, "")

                    'deal with the base database and it's two containers
                    SafeDatabaseFileCopy(sourcePath & ".dbf", destinationPath & ".dbf")
                    ' As with the .dbf, an existing append_ file in dbPath is backed up first
                    ' and the temp source is kept. A missing companion file is skipped.
                    SafeDatabaseFileCopy(sourcePath & ".cdx", destinationPath & ".cdx")
                    SafeDatabaseFileCopy(sourcePath & ".fpt", destinationPath & ".fpt")
                    'At this point we've been careful not to remove this path, even if not with path delimiters
                    'get each.db to get it filelist and list of primary keys
                    Dim csvKeys As String = GetCSVKeys((IO.Path.Combine(fi.Directory.Parent.FullName, fi.Name.ToLower.Replace(extension, ".csvkeys"))))

                    ' baseDBF is the destination file name, lowercased and without folder or
                    ' extension; appendDBF is the same name without "append_". Example:
                    ' dbPath\Append_Reports.dbf gives baseDBF "append_reports" and appendDBF
                    ' "reports", and the user's table is the one named appendDBF.
                    Dim baseDBF As String = destinationPath.Replace(destinationFI.Directory.FullName.ToLower, "").TrimStart(Path.DirectorySeparatorChar)
                    Dim appendDBF As String = baseDBF.ToLower.Replace("append_", "")
                    Dim appendPath As String = Path.Combine(destinationFI.Directory.FullName, appendDBF)
                    Dim destinationTempPath As String = Path.Combine(destinationFI.Directory.FullName, baseDBF)

                    ' The merge runs only when the user already has the table without the
                    ' prefix. The append_ copies are deleted below either way, so otherwise
                    ' nothing from this table stays in dbPath.
                    If File.Exists(appendPath & ".dbf") Then
                        '2. call reports.dbf dirty, customers.dbf clean.
                        ' somerge -TableSource=reports -TableTarget=customers -CSVKeys="" -ResultFile=MergedReports.dbf

                        'Creating a new file from source and merging dirty into clean and changing the name isn't any safer, really
                        'it creates a difficulty where we have to jump through a lot more hoops.
                        'Instead we will set it up so that something is beginning to roll
                        'proper call to merge reports is ... merge data from source into target, source wins key conflicts
                        '-TableSource=reports - Clean dbf that we want to copy from, (merge reports from)
                        '-TableTarget=customers - The dbf that we want the data combined into
                        ' somerge -TableSource=reports -TableTarget=customers -CSVKeys=""

                        'path and filename for dirty on the left/source, clean on the right/target
                        '-TableSource is dirty, -TableTarget is clean


                        Dim somergeStartInfo As New ProcessStartInfo(Path.Combine(Me.progDir, "somerge.exe"), "-TableSource=" & baseDBF & " -TableTarget=" & appendDBF & " -CSVKeys=" & csvKeys)
                        ' The add-on copy (baseDBF) is the source and the user's table
                        ' (appendDBF) is the target, so add-on rows are merged into the user's
                        ' table in place. Only bare names are passed and no working directory
                        ' is set, so the child starts in this process's current directory.
                        Dim somerge As New Process()
                        somerge.StartInfo = somergeStartInfo
                        somerge.Start()
                        ' Waiting is required because the files somerge works on are deleted
                        ' or replaced right after.
                        somerge.WaitForExit()

                        Debug.WriteLine("Appended database " & baseDBF & " from " & appendDBF)
                    End If

                    'cleanup

                    File.Delete(destinationTempPath & ".dbf")
                    ' File.Delete does not throw for a missing file, so a table without .cdx
                    ' or .fpt gets through this cleanup.
                    File.Delete(destinationTempPath & ".cdx")
                    File.Delete(destinationTempPath & ".fpt")

                    Return True
                ' The .cdx and .fpt files land here; they are handled together with their
                ' .dbf.
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            ' The error is shown and False is returned, and Form1_Load goes on to the next
            ' file.
            MessageBox.Show(ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Used for migrating clean files into the user's database
    ''' Appends data from the destination file into the data for the source file
    ''' The source file's in the case of duplicate keys
    ''' Copies the general source file's base structure and appends the user data onto it
    ''' Should be used only on Database files or clean permanent files
    ''' </summary>
    ''' <param name="sourceFile"></param>
    ''' <param name="destinationFile"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function DatabaseUpdateMigration(ByVal sourceFile As String, ByVal destinationFile As String) As Boolean
        Try
            'Right now this deals with database related files dbf, cdx, etc..,
            'based on file extensions
            Dim fi As New IO.FileInfo(sourceFile)
            Dim extension As String = fi.Extension.ToLower()
            Select Case extension
                Case ".dbf"
                    Dim destinationFI = New IO.FileInfo(destinationFile)
                    Dim destinationExtension As String = destinationFI.Extension.ToLower
                    'for our purposes these are truncated to paths without extensions
                    Dim sourcePath As String = fi.FullName.ToLower.Replace(extension, "")
                    ' Replace strips every occurrence of the extension from the lowered path,
                    ' not only the end, so folder names must not contain it.
                    Dim destinationPath As String = destinationFI.FullName.ToLower.Replace(destinationExtension, "")

                    'Source database and primary containers are clean by default
                    SafeFileCopy(sourcePath & ".dbf", destinationPath & ".dbf", True)
                    SafeFileCopy(sourcePath & ".cdx", destinationPath & ".cdx", True)
                    SafeFileCopy(sourcePath & ".fpt", destinationPath & ".fpt", True)

                    'get each.db to get it filelist and list of primary keys
                    Dim csvKeys As String = GetCSVKeys((IO.Path.Combine(fi.Directory.Parent.FullName, fi.Name.ToLower.Replace(extension, ".csvkeys"))))

                    Dim baseDBF As String = destinationPath.Replace(destinationFI.Directory.FullName.ToLower, "").TrimStart(Path.DirectorySeparatorChar)
                    Dim appendDBF As String = baseDBF.ToLower.Replace("append_", "")
                    Dim appendPath As String = Path.Combine(destinationFI.Directory.FullName, appendDBF)
                    Dim destinationTempPath As String = Path.Combine(destinationFI.Directory.FullName, baseDBF)

                    If File.Exists(appendPath & ".dbf") Then
                        '2. call reports.dbf dirty, customers.dbf clean.
                        ' somerge -TableSource=reports -TableTarget=customers -CSVKeys="" -ResultFile=MergedReports.dbf

                        'Creating a new file from source and merging dirty into clean and changing the name isn't any safer, really
                        'it creates a difficulty where we have to jump through a lot more hoops.
                        'Instead we will set it up so that something is beginning to roll
                        'proper call to merge reports is ... merge data from source into target, source wins key conflicts
                        '-TableSource=reports - Clean dbf that we want to copy from, (merge reports from)
                        '-TableTarget=customers - The dbf that we want the data combined into
                        ' somerge -TableSource=reports -TableTarget=customers -CSVKeys=""

                        'path and filename for dirty on the left/source, clean on the right/target
                        '-TableSource is dirty, -TableTarget is clean

                        Dim somergeStartInfo As New ProcessStartInfo(Path.Combine(Me.progDir, "somerge.exe"), "-TableSource=" & appendDBF & " -TableTarget=" & baseDBF & " -CSVKeys=" & csvKeys)
                        ' This is the reverse of DatabaseUpdateInPlace: the user's table is
                        ' the source and the fresh add-on copy is the target, so user rows are
                        ' merged into the add-on table. The append_ files were overwritten
                        ' above without a backup.
                        Dim somerge As New Process()
                        somerge.StartInfo = somergeStartInfo
                        somerge.Start()
                        somerge.WaitForExit()
                        If somerge.ExitCode <> 0 Then
                            Throw New Exception("somerge.exe did not complete for " & baseDBF)
                        End If

                        Debug.WriteLine("Appended database " & baseDBF & " from " & appendDBF)
                    End If

                    'Overload the new copy with the original if it exists
                    SafeDatabaseFileCopy(destinationTempPath & ".dbf", appendPath & ".dbf", True)
                    ' These three calls replace the user's table with the merged append_ copy.
                    ' Each existing part is first backed up with a "$" prefix, and the append_
                    ' copy is deleted once copied. This still runs when the user had no table,
                    ' so the add-on table is then installed as is.
                    SafeDatabaseFileCopy(destinationTempPath & ".cdx", appendPath & ".cdx", True)
                    SafeDatabaseFileCopy(destinationTempPath & ".fpt", appendPath & ".fpt", True)

                    Return True
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return False
        End Try
    End Function

    Private Function GetCSVKeys(ByVal file As String) As String
        Try
            Dim s As String = ""

            ' The keys file is looked for one folder above the source .dbf. Example:
            ' ASFormInstallTemp\Database\x\append_reports.dbf reads
            ' ASFormInstallTemp\Database\append_reports.csvkeys. Its text is returned raw,
            ' line breaks included, and goes unquoted into the somerge arguments. A missing
            ' file gives an empty -CSVKeys=.
            If IO.File.Exists(file) Then
                s = IO.File.ReadAllText(file)
            Else
            End If

            Debug.WriteLine("CSVKeys for file " & file & " are determined to be " & s)

            Return s
        Catch ex As Exception
            Debug.WriteLine(ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Replaces destination file with source, only after backing up
    ''' </summary>
    ''' <param name="sourceFile"></param>
    ''' <param name="destinationFile"></param>
    ''' <returns></returns>
    Private Function SafeDatabaseFileCopy(ByVal sourceFile As String, ByVal destinationFile As String, Optional ByVal deleteSourceFileOnSuccess As Boolean = False) As Boolean
        Try
            ' A missing source returns False and leaves the destination alone.
            If File.Exists(sourceFile) Then
                Dim destinationFI As New IO.FileInfo(destinationFile)

                Dim destinationFileExists As Boolean = File.Exists(destinationFile)
                If destinationFileExists Then
                    ' If no backup can be made, the destination is left untouched and False is
                    ' returned.
                    If Not CreateFileBackup(destinationFile, "$") Then
                        'if backup fails, bail out
                        Throw New Exception("Unable to create backup of " & destinationFile)
                    End If
                End If

                ' A copy failure is reported to the user here; the throw below turns it into a
                ' False return.
                If Not SafeFileCopy(sourceFile, destinationFile, True) Then
                    'here we need to data user
                    MsgBox("Automatic replace of file: " & Environment.NewLine & _
                           vbTab & sourceFile & Environment.NewLine & _
                           vbTab & " To: " & Environment.NewLine & _
                           vbTab & destinationFile & Environment.NewLine & _
                           "failed. Manually replace the files after install is complete.")

                    Throw New Exception("Unable to overwrite file " & destinationFile)
                End If

                If deleteSourceFileOnSuccess Then
                    Debug.WriteLine("Deleting file " & sourceFile)
                    IO.File.Delete(sourceFile)
                End If

                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Debug.WriteLine(ex.ToString)
            Return False
        End Try
    End Function
#End Region


    Private Function CreateFileBackup(ByVal sourceFile As String, ByVal backupFilePrefix As String) As Boolean
        Try
            Dim copyNumber As Integer = 1
            Dim sourceFI As New IO.FileInfo(sourceFile)
            Dim backupFI As New IO.FileInfo(IO.Path.Combine(sourceFI.DirectoryName, backupFilePrefix & sourceFI.Name))
            Dim destinationFile As String = sourceFile
            With backupFI
                ' destinationFile starts as the existing file, so the loop always runs at
                ' least once and the first backup is numbered. Example: reports.dbf backs up
                ' to $reports(1).dbf, then to $reports(2).dbf the next time.
                Do While IO.File.Exists(destinationFile)
                    destinationFile = Path.Combine(.DirectoryName, .Name.Replace(.Extension, "(" & copyNumber & ")") & .Extension)
                    copyNumber += 1
                Loop
            End With

            ' Overwrite is False, so an earlier backup is never replaced.
            IO.File.Copy(sourceFile, destinationFile, False)

            Debug.WriteLine("Backing up file " & sourceFile & " to " & destinationFile)

            Return True
        Catch ex As Exception
            Debug.WriteLine(ex.ToString)
            Return False
        End Try
    End Function

    Private Function EditRegistryByFile(ByVal file As String) As Boolean
        Dim filename As String = ""
        Try
            ' This checks the OS, not this process, so a 32-bit build on 64-bit Windows still
            ' imports only "_x64" files. Files naming neither are skipped.
            Dim arch As String = If(Environment.Is64BitOperatingSystem, "_x64", "_x32")
            filename = Dir(file, FileAttribute.Normal)

            If filename.ToLower.Contains(arch) Then
                Dim regeditProcess As New Process()
                Dim regeditProcessInfo As New ProcessStartInfo()
                regeditProcessInfo.FileName = "regedit.exe"
                ' /s imports without a confirmation prompt, and the quotes keep paths with
                ' spaces whole.
                regeditProcessInfo.Arguments = "/s """ & file & """"
                regeditProcess.StartInfo = regeditProcessInfo
                regeditProcess.Start()
                regeditProcess.WaitForExit()

                Debug.WriteLine("Added registry entries from file " & file)

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Debug.WriteLine(ex.ToString)
            Return False
        End Try
    End Function

    Private Function SafeFileCopy(ByVal sourceFile As String, ByVal destinationFile As String, Optional ByVal overWrite As Boolean = False) As Boolean
        Try
            If File.Exists(sourceFile) Then
                Dim message As String = "Copied"
                Dim sourceFI As New IO.FileInfo(sourceFile)
                Dim destinationFI As New IO.FileInfo(destinationFile)

                If destinationFI.Exists Then
                    If overWrite Then
                        ' The old file is deleted before the copy, so a failed copy leaves
                        ' nothing at the destination. Callers that need the old file back it
                        ' up first, as SafeDatabaseFileCopy does.
                        File.Delete(destinationFile)
                        message = "Replaced"
                    Else
                        Return False
                    End If
                End If

                File.Copy(sourceFile, destinationFile)

                Debug.WriteLine(message & " file " & sourceFile & " to " & destinationFile)

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Debug.WriteLine(ex.ToString)

            Return False
        End Try
    End Function
#End Region

End Class
