' Part of the ADODB stand-in: what the Visual FoxPro ODBC driver would do with the files' SQL and values,
' done over SQLite. Translate turns one Visual FoxPro statement into the SQLite statements that do the same;
' ToDb, FromDb and Blank keep FoxPro's Null=No (no NULLs), its blank-padded character compares and its
' logical and date types.
Namespace ADODB

    Friend Module FoxProSql

        ' The SQLite statements for one statement of the files' SQL: none for the commands that only
        ' concern FoxPro's own files (SET ..., PACK), several for ALTER COLUMN, else one.
        Function Translate(ByVal sql As String) As List(Of String)
            Dim t As List(Of String) = Tokens(sql)
            While t.Count > 0 AndAlso t(t.Count - 1) = ";"
                t.RemoveAt(t.Count - 1)
            End While
            If t.Count = 0 OrElse Word(t, 0, "SET") OrElse Word(t, 0, "PACK") Then Return New List(Of String)()

            For i As Integer = t.Count - 1 To 0 Step -1
                ' DATE(y,m,d) and DATETIME(y,m,d,h,n,s) become ISO-8601 text.
                If (Word(t, i, "DATE") OrElse Word(t, i, "DATETIME")) AndAlso At(t, i + 1) = "(" Then
                    Dim args As New List(Of Integer)()
                    Dim j As Integer = i + 2
                    Do While IsNumber(At(t, j))
                        args.Add(CInt(t(j)))
                        j += 2
                        If At(t, j - 1) <> "," Then Exit Do
                    Loop
                    If At(t, j - 1) = ")" AndAlso args.Count >= 3 AndAlso args.Count <= 6 Then
                        args.AddRange({0, 0, 0})
                        Dim d As New DateTime(args(0), args(1), args(2), args(3), args(4), args(5))
                        t(i) = "'" & ToDb(d, t(i).ToUpperInvariant()) & "'"
                        t.RemoveRange(i + 1, j - i - 1)
                    End If
                End If
            Next
            For i As Integer = 0 To t.Count - 1
                ' + next to a text joins text.
                If t(i) = "+" AndAlso (At(t, i - 1).StartsWith("'") OrElse At(t, i + 1).StartsWith("'")) Then t(i) = "||"
                ' A column named ORDER.
                If Word(t, i, "ORDER") AndAlso Not Word(t, i + 1, "BY") Then t(i) = """ORDER"""
            Next
            ' SELECT TOP n ... becomes ... LIMIT n.
            If Word(t, 0, "SELECT") AndAlso Word(t, 1, "TOP") AndAlso IsNumber(At(t, 2)) Then
                t.AddRange({"LIMIT", t(2)})
                t.RemoveRange(1, 2)
            End If
            ' UPDATE t SET t.c = ...: SQLite takes no table name before a column it sets.
            If Word(t, 0, "UPDATE") Then
                For i As Integer = t.Count - 2 To 2 Step -1
                    If Word(t, i, t(1)) AndAlso t(i + 1) = "." Then t.RemoveRange(i, 2)
                Next
            End If
            ' ALTER TABLE t ADD/ALTER COLUMN c C(n): a character column, blank where unset.
            If Word(t, 0, "ALTER") AndAlso Word(t, 1, "TABLE") AndAlso (Word(t, 3, "ADD") OrElse Word(t, 3, "ALTER")) Then
                Dim n As Integer = If(Word(t, 4, "COLUMN"), 5, 4)
                Dim table As String = t(2)
                Dim column As String = t(n)
                Dim type As String = String.Join(" ", t.Skip(n + 1))
                Dim m As Match = Regex.Match(type, "^C \( (\d+) \)$", RegexOptions.IgnoreCase)
                If m.Success Then type = "VARCHAR(" & m.Groups(1).Value & ") NOT NULL DEFAULT ''"
                If Word(t, 3, "ADD") Then Return New List(Of String) From {"ALTER TABLE " & table & " ADD COLUMN " & column & " " & type}
                ' SQLite cannot change a column's type: a new column takes over the values and the name.
                Dim temp As String = """" & column & "#new"""
                Return New List(Of String) From {
                    "ALTER TABLE " & table & " ADD COLUMN " & temp & " " & type,
                    "UPDATE " & table & " SET " & temp & " = " & column,
                    "ALTER TABLE " & table & " DROP COLUMN " & column,
                    "ALTER TABLE " & table & " RENAME COLUMN " & temp & " TO " & column}
            End If
            Return New List(Of String) From {String.Join(" ", t)}
        End Function

        ' The statement's tokens without blanks; [text] literals come out as 'text', .T./.F. as 1/0, {} as ''.
        Private Function Tokens(ByVal sql As String) As List(Of String)
            Dim t As New List(Of String)()
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                Dim j As Integer = i + 1
                If Char.IsWhiteSpace(c) Then
                ElseIf c = "'"c OrElse c = """"c Then
                    ' 'text' and "name" stay as they are; a doubled quote is part of them.
                    Do
                        j = sql.IndexOf(c, j) + 1
                        If j = 0 Then j = sql.Length
                        If j < sql.Length AndAlso sql(j) = c Then j += 1 Else Exit Do
                    Loop
                    t.Add(sql.Substring(i, j - i))
                ElseIf c = "{"c AndAlso j < sql.Length AndAlso sql(j) = "}"c Then
                    ' {} is the empty date.
                    t.Add("''")
                    j += 1
                ElseIf c = "["c Then
                    j = sql.IndexOf("]"c, i) + 1
                    t.Add("'" & sql.Substring(i + 1, j - i - 2).Replace("'", "''") & "'")
                ElseIf c = "."c AndAlso i + 2 < sql.Length AndAlso sql(i + 2) = "."c AndAlso "TtFfYyNn".Contains(sql(i + 1)) AndAlso (i = 0 OrElse Not IsWordChar(sql(i - 1))) Then
                    t.Add(If("TtYy".Contains(sql(i + 1)), "1", "0"))
                    j = i + 3
                ElseIf IsWordChar(c) Then
                    While j < sql.Length AndAlso (IsWordChar(sql(j)) OrElse (Char.IsDigit(c) AndAlso sql(j) = "."c))
                        j += 1
                    End While
                    t.Add(sql.Substring(i, j - i))
                ElseIf j < sql.Length AndAlso {"!=", "<>", "<=", ">=", "||"}.Contains(sql.Substring(i, 2)) Then
                    j += 1
                    t.Add(sql.Substring(i, 2))
                Else
                    t.Add(c)
                End If
                i = j
            End While
            Return t
        End Function

        Private Function IsWordChar(ByVal c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c
        End Function

        Private Function IsNumber(ByVal s As String) As Boolean
            Return s <> "" AndAlso s.All(AddressOf Char.IsDigit)
        End Function

        Private Function At(ByVal t As List(Of String), ByVal i As Integer) As String
            Return If(i >= 0 AndAlso i < t.Count, t(i), "")
        End Function

        Private Function Word(ByVal t As List(Of String), ByVal i As Integer, ByVal w As String) As Boolean
            Return At(t, i).Equals(w, StringComparison.OrdinalIgnoreCase)
        End Function

        Private Function IsDateType(ByVal type As String) As Boolean
            Return type.StartsWith("DATE") OrElse type.Contains("TIME")
        End Function

        ' The blank value of a column of this declared type.
        Function Blank(ByVal type As String) As Object
            If type.Contains("BOOL") Then Return False
            If IsDateType(type) Then Return DBNull.Value
            If {"INT", "NUM", "DEC", "REAL", "DOUB", "FLOA"}.Any(Function(n) type.Contains(n)) Then Return 0
            Return ""
        End Function

        ' A value as it is stored in a column (or bound as a parameter) of this declared type: never NULL,
        ' dates as ISO-8601 text (text dates read in the current culture, as the files write them),
        ' character values without trailing blanks.
        Function ToDb(ByVal value As Object, ByVal type As String) As Object
            If value Is Nothing OrElse Convert.IsDBNull(value) OrElse TypeOf value Is Reflection.Missing Then value = Blank(type)
            If IsDateType(type) Then
                If Convert.IsDBNull(value) OrElse CStr(value).Trim() = "" Then Return ""
                value = CDate(value)
            End If
            If TypeOf value Is Date Then Return CDate(value).ToString(If(type = "DATE", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"), CultureInfo.InvariantCulture)
            If TypeOf value Is String AndAlso type.Contains("CHAR") Then Return CStr(value).TrimEnd(" "c)
            Return value
        End Function

        ' A column's value as the driver gives it: logicals as Boolean, dates as DateTime, no NULLs.
        Function FromDb(ByVal rd As SqliteDataReader, ByVal i As Integer, ByVal type As String) As Object
            If rd.IsDBNull(i) Then Return Blank(type)
            Try
                Return rd.GetValue(i)
            Catch ex As FormatException
                ' A date column that holds no date.
                Return If(rd.GetString(i).Trim() = "", DBNull.Value, rd.GetString(i))
            End Try
        End Function

    End Module

End Namespace
