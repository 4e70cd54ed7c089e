' Stand-in for Windows' regedit.exe: "regedit /s file.reg" imports the file's keys and values into
' the registry (Mono's, through Microsoft.Win32.Registry). It reads [key] and [-key] lines and
' "name"="text", @="text", "name"=dword:n and "name"=- values; other value kinds are reported and skipped.
Module RegEdit

    Function Main(ByVal args() As String) As Integer
        ' Every argument that starts with a slash is dropped unread, so /s changes nothing, and
        ' only the first remaining file is imported.
        Dim files = args.Where(Function(a) Not a.StartsWith("/")).ToArray()
        If files.Length = 0 Then
            Console.WriteLine("usage: regedit /s file.reg")
            Return 1
        End If

        Dim key As RegistryKey = Nothing
        For Each rawLine As String In File.ReadAllLines(files(0))
            Dim line As String = rawLine.Trim()
            If line.StartsWith("[-") AndAlso line.EndsWith("]") Then
                CloseKey(key)
                Dim hive As RegistryKey = Nothing
                Dim subKey As String = SplitKey(line.Substring(2, line.Length - 3), hive)
                If hive IsNot Nothing Then hive.DeleteSubKeyTree(subKey, False)
            ElseIf line.StartsWith("[") AndAlso line.EndsWith("]") Then
                CloseKey(key)
                Dim hive As RegistryKey = Nothing
                Dim subKey As String = SplitKey(line.Substring(1, line.Length - 2), hive)
                If hive IsNot Nothing Then key = hive.CreateSubKey(subKey)
            ElseIf key IsNot Nothing AndAlso (line.StartsWith("""") OrElse line.StartsWith("@=")) Then
                SetValue(key, line)
            End If
        Next
        CloseKey(key)
        Return 0
    End Function

    Private Sub CloseKey(ByRef key As RegistryKey)
        If key IsNot Nothing Then key.Close()
        key = Nothing
    End Sub

    ' Returns the path below the hive and hands back the hive; Nothing for an unknown hive.
    Private Function SplitKey(ByVal path As String, ByRef hive As RegistryKey) As String
        Dim slash As Integer = path.IndexOf("\"c)
        Dim hiveName As String = If(slash < 0, path, path.Substring(0, slash)).ToUpper()
        Select Case hiveName
            Case "HKEY_LOCAL_MACHINE", "HKLM" : hive = Registry.LocalMachine
            Case "HKEY_CURRENT_USER", "HKCU" : hive = Registry.CurrentUser
            Case "HKEY_CLASSES_ROOT", "HKCR" : hive = Registry.ClassesRoot
            Case "HKEY_USERS", "HKU" : hive = Registry.Users
            Case "HKEY_CURRENT_CONFIG" : hive = Registry.CurrentConfig
            Case Else : Console.WriteLine("regedit: unknown hive " & hiveName)
        End Select
        Return If(slash < 0, "", path.Substring(slash + 1))
    End Function

    Private Sub SetValue(ByVal key As RegistryKey, ByVal line As String)
        Dim name As String = ""
        Dim rest As String
        If line.StartsWith("@=") Then
            rest = line.Substring(2)
        Else
            Dim i As Integer = 1
            Do While i < line.Length AndAlso line(i) <> """"c
                If line(i) = "\"c Then i += 1
                name &= line(i)
                i += 1
            Loop
            rest = line.Substring(Math.Min(i + 2, line.Length))
        End If

        If rest = "-" Then
            key.DeleteValue(name, False)
        ElseIf rest.StartsWith("""") AndAlso rest.EndsWith("""") AndAlso rest.Length >= 2 Then
            key.SetValue(name, rest.Substring(1, rest.Length - 2).Replace("\\", Chr(0)).Replace("\""", """").Replace(Chr(0), "\"))
        ElseIf rest.ToLower().StartsWith("dword:") Then
            key.SetValue(name, Convert.ToInt32(rest.Substring(6), 16), RegistryValueKind.DWord)
        Else
            Console.WriteLine("regedit: value kind not handled, skipped: " & line)
        End If
    End Sub

End Module
