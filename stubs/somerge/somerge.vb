' Stand-in for the host's table-merge tool somerge.exe, which cannot be had here. It merges no
' rows: it reports the arguments it was given and checks that the two named tables exist in the
' database folder named by DatabasePath in the settings.ini beside it. Exit code 0 when both exist.
Module SoMerge

    Function Main(ByVal args() As String) As Integer
        Console.WriteLine("somerge " & String.Join(" ", args))

        Dim tables As New Dictionary(Of String, String)
        For Each arg As String In args
            Dim eq As Integer = arg.IndexOf("="c)
            If arg.StartsWith("-") AndAlso eq > 0 Then tables(arg.Substring(1, eq - 1).ToLower()) = arg.Substring(eq + 1)
        Next

        Dim dbPath As String = ""
        Dim settingsIni As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "settings.ini")
        For Each key In New IniFile.IniFile(settingsIni, False).GetKeys("Locations")
            If LCase(key.Name) = "databasepath" Then dbPath = key.Value
        Next

        Dim result As Integer = 0
        For Each name As String In New String() {"tablesource", "tabletarget"}
            If Not tables.ContainsKey(name) OrElse tables(name) = "" Then
                Console.WriteLine("somerge: -" & name & " is missing")
                result = 1
            ElseIf Not File.Exists(Path.Combine(dbPath, tables(name) & ".dbf")) Then
                Console.WriteLine("somerge: table " & tables(name) & " not found in " & dbPath)
                result = 1
            End If
        Next
        If result = 0 Then Console.WriteLine("somerge: " & tables("tablesource") & " -> " & tables("tabletarget") & " in " & dbPath)
        Return result
    End Function

End Module
