' Stand-in for classic ADO (the ADODB library) with the Visual FoxPro ODBC driver, neither of which runs
' here: only the members that the project's files call. The storage is real: one SQLite file named
' database.db inside the folder that SourceDB= names in the connection string (through Mono.Data.Sqlite).
' The SQL that the files give runs unchanged; FoxProSql hands SQLite the equivalent of its Visual FoxPro
' dialect. As with the driver's Null=No, nothing comes back NULL: text is blank, numbers 0, logicals
' False; only an empty date comes back as DBNull. Recordsets read all their rows on Open; AddNew, field
' sets and Update write back to the row through SQLite's rowid.
Namespace ADODB

    Public Enum CursorLocationEnum
        adUseClient = 3
    End Enum

    Public Enum CursorTypeEnum
        adOpenKeyset = 1
        adOpenDynamic = 2
    End Enum

    Public Enum LockTypeEnum
        adLockOptimistic = 3
    End Enum

    Public Enum CommandTypeEnum
        adCmdTable = 2
    End Enum

    Public Enum DataTypeEnum
        adInteger = 3
        adChar = 129
        adVarChar = 200
        adLongVarChar = 201
        adVarWChar = 202
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Class Connection
        ' The file inside the SourceDB folder that holds every table.
        Public Const DatabaseFile As String = "database.db"
        Private Shared ReadOnly OneTable As New Regex("^SELECT (?!DISTINCT )(?<list>.+?) FROM (?<t>\w+)( (WHERE|ORDER|LIMIT) .*)?$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Private Db As SqliteConnection

        ''' <summary>
        ''' The value is only stored. Unlike ADO, where it selects a client or server cursor, it has
        ''' no effect here.
        ''' </summary>
        Public Property CursorLocation As CursorLocationEnum

        ''' <summary>
        ''' UserID, Password and Options are ignored here, while ADO hands them to the provider.
        ''' Only SourceDB in the connection string is read.
        ''' </summary>
        Public Sub Open(ByVal ConnectionString As String, Optional ByVal UserID As String = "", Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
            Dim folder As String = ""
            For Each part As String In ConnectionString.Split(";"c)
                Dim kv As String() = part.Split(New Char() {"="c}, 2)
                If kv.Length = 2 AndAlso kv(0).Trim().Equals("SourceDB", StringComparison.OrdinalIgnoreCase) Then folder = kv(1).Trim()
            Next
            Db = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = Path.Combine(folder, DatabaseFile), .FailIfMissing = True}.ToString())
            Db.Open()
        End Sub

        Public Function Execute(ByVal CommandText As String) As Recordset
            Dim rs As New RecordsetClass()
            Run(CommandText, New List(Of Object)(), rs)
            Return rs
        End Function

        ' Runs one statement of the files' SQL with its ? values into target (the rows of the last SQLite
        ' statement it becomes).
        Friend Sub Run(ByVal sql As String, ByVal values As List(Of Object), ByVal target As RecordsetClass)
            target.Reset(Me)
            For Each statement As String In FoxProSql.Translate(sql)
                Query(statement, values, target)
            Next
        End Sub

        ' Runs SQLite SQL into target. A plain query of one table also reads each row's rowid, so that
        ' the recordset can write its rows back.
        Friend Sub Query(ByVal sql As String, ByVal values As List(Of Object), ByVal target As RecordsetClass)
            target.Reset(Me)
            Dim m As Match = OneTable.Match(sql)
            If m.Success Then
                target.Table = m.Groups("t").Value
                sql = "SELECT rowid, " & sql.Substring(m.Groups("list").Index)
            End If
            Using cmd As SqliteCommand = Db.CreateCommand()
                cmd.CommandText = sql
                For Each v As Object In values
                    cmd.Parameters.Add(New SqliteParameter() With {.Value = v})
                Next
                Using rd As SqliteDataReader = cmd.ExecuteReader()
                    target.Load(rd)
                End Using
            End Using
        End Sub
    End Class

    <ComImport, Guid("b7fb3649-d133-4665-8a2e-e0c1e5d2e7f6"), CoClass(GetType(CommandClass))>
    Public Interface Command
        Property ActiveConnection As Connection
        Property CommandText As String
        ReadOnly Property Parameters As Parameters
        Function CreateParameter(ByVal Name As String, ByVal Type As DataTypeEnum, ByVal Direction As ParameterDirectionEnum, ByVal Size As Integer, ByVal Value As Object) As Parameter
        Function Execute() As Recordset
    End Interface

    Public Class CommandClass
        Implements Command

        Public Property ActiveConnection As Connection Implements Command.ActiveConnection
        Public Property CommandText As String Implements Command.CommandText
        Public ReadOnly Property Parameters As New Parameters() Implements Command.Parameters

        Public Function CreateParameter(ByVal Name As String, ByVal Type As DataTypeEnum, ByVal Direction As ParameterDirectionEnum, ByVal Size As Integer, ByVal Value As Object) As Parameter Implements Command.CreateParameter
            ' Direction and Size are dropped here, while ADO keeps Size as the length of a
            ' variable-length parameter, so a size of 0 draws no error from this stub.
            Return New Parameter() With {.Name = Name, .Type = Type, .Value = Value}
        End Function

        Public Function Execute() As Recordset Implements Command.Execute
            Dim rs As New RecordsetClass()
            Run(rs)
            Return rs
        End Function

        Friend Sub Run(ByVal target As RecordsetClass)
            ActiveConnection.Run(CommandText, Parameters.Items.Select(Function(p) p.Stored).ToList(), target)
        End Sub
    End Class

    Public Class Parameters
        Friend ReadOnly Items As New List(Of Parameter)

        Public Sub Append(ByVal p As Parameter)
            Items.Add(p)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Parameter
            Get
                If TypeOf Index Is String Then Return Items.First(Function(p) String.Equals(p.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return Items(CInt(Index))
            End Get
        End Property
    End Class

    Public Class Parameter
        Friend Name As String
        Friend Type As DataTypeEnum
        Public Property Value As Object

        ' The value bound to its ?: character types compare as FoxPro's blank-padded ones.
        Friend ReadOnly Property Stored As Object
            Get
                Select Case Type
                    Case DataTypeEnum.adChar, DataTypeEnum.adVarChar, DataTypeEnum.adVarWChar
                        Return FoxProSql.ToDb(Value, "CHAR")
                    Case DataTypeEnum.adInteger
                        Return FoxProSql.ToDb(Value, "INTEGER")
                    Case Else
                        Return FoxProSql.ToDb(Value, "TEXT")
                End Select
            End Get
        End Property
    End Class

    <ComImport, Guid("aa15e913-2458-4982-89ad-f2501b75496d"), CoClass(GetType(RecordsetClass))>
    Public Interface Recordset
        Sub Open(ByVal Source As Object, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As Integer = -1, Optional ByVal LockType As Integer = -1, Optional ByVal Options As Integer = -1)
        ReadOnly Property EOF As Boolean
        Sub MoveNext()
        Sub AddNew()
        Sub Update()
        Sub Close()
        ReadOnly Property State As Integer
        ReadOnly Property Fields As Fields
        Default ReadOnly Property Item(ByVal Index As Object) As Field
    End Interface

    Public Class RecordsetClass
        Implements Recordset

        Private Conn As Connection
        Friend Table As String
        Friend ReadOnly Names As New List(Of String)
        Friend ReadOnly Types As New List(Of String)
        Private ReadOnly Rows As New List(Of Object())
        Private ReadOnly Ids As New List(Of Long)
        Private ReadOnly Changed As New SortedSet(Of Integer)
        Private Pos As Integer

        Public ReadOnly Property Fields As New Fields() Implements Recordset.Fields

        Default Public ReadOnly Property Item(ByVal Index As Object) As Field Implements Recordset.Item
            Get
                Return Fields(Index)
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean Implements Recordset.EOF
            Get
                Return Pos >= Rows.Count
            End Get
        End Property

        ' Source is a table name (Options adCmdTable), SQL text, or a Command with its connection.
        Public Sub Open(ByVal Source As Object, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As Integer = -1, Optional ByVal LockType As Integer = -1, Optional ByVal Options As Integer = -1) Implements Recordset.Open
            If TypeOf Source Is CommandClass Then
                DirectCast(Source, CommandClass).Run(Me)
            Else
                ' CursorType and LockType are ignored here, while ADO uses them to choose the
                ' cursor and locking. Every row is read at once, whatever the cursor type.
                DirectCast(ActiveConnection, Connection).Run(If(Options = CommandTypeEnum.adCmdTable, "select * from " & Source, CStr(Source)), New List(Of Object)(), Me)
            End If
        End Sub

        Public Sub MoveNext() Implements Recordset.MoveNext
            ' The position just advances, even past the end. ADO raises an error on MoveNext when
            ' EOF is already true.
            Pos += 1
        End Sub

        Public Sub AddNew() Implements Recordset.AddNew
            Rows.Add(Types.Select(Function(t) FoxProSql.Blank(t)).ToArray())
            Ids.Add(0)
            Pos = Rows.Count - 1
            Changed.Clear()
        End Sub

        ' Inserts the added row or writes the changed fields to the current one, then reads the row back.
        Public Sub Update() Implements Recordset.Update
            Dim cols As List(Of Integer) = Changed.ToList()
            Dim values As List(Of Object) = cols.Select(Function(i) FoxProSql.ToDb(Rows(Pos)(i), Types(i))).ToList()
            Dim quoted As Func(Of Integer, String) = Function(i) """" & Names(i) & """"
            Dim scratch As New RecordsetClass()
            If Ids(Pos) = 0 Then
                If cols.Count = 0 Then
                    Conn.Query("INSERT INTO """ & Table & """ DEFAULT VALUES", values, scratch)
                Else
                    Conn.Query("INSERT INTO """ & Table & """ (" & String.Join(", ", cols.Select(quoted)) & ") VALUES (" & String.Join(", ", cols.Select(Function(i) "?")) & ")", values, scratch)
                End If
                Conn.Query("SELECT last_insert_rowid()", New List(Of Object)(), scratch)
                Ids(Pos) = CLng(scratch.Rows(0)(0))
            ElseIf cols.Count > 0 Then
                values.Add(Ids(Pos))
                Conn.Query("UPDATE """ & Table & """ SET " & String.Join(", ", cols.Select(Function(i) quoted(i) & " = ?")) & " WHERE rowid = ?", values, scratch)
            End If
            Conn.Query("SELECT " & String.Join(", ", Enumerable.Range(0, Names.Count).Select(quoted)) & " FROM """ & Table & """ WHERE rowid = " & Ids(Pos), New List(Of Object)(), scratch)
            If Not scratch.EOF Then Rows(Pos) = scratch.Rows(0)
            Changed.Clear()
        End Sub

        Public Sub Close() Implements Recordset.Close
            ' A Close on a recordset that is already closed passes silently here. ADO raises an
            ' error for it.
            Reset(Nothing)
        End Sub

        ' Open from its Open or Execute until Close.
        Public ReadOnly Property State As Integer Implements Recordset.State
            Get
                Return If(Conn Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        Friend Sub Reset(ByVal cn As Connection)
            Conn = cn
            Table = Nothing
            Names.Clear()
            Types.Clear()
            Rows.Clear()
            Ids.Clear()
            Changed.Clear()
            Fields.Items.Clear()
            Pos = 0
        End Sub

        Friend Sub Load(ByVal rd As SqliteDataReader)
            Dim first As Integer = If(Table Is Nothing, 0, 1)
            For i As Integer = first To rd.FieldCount - 1
                Names.Add(rd.GetName(i))
                Types.Add(rd.GetDataTypeName(i).ToUpperInvariant())
                Fields.Items.Add(New Field(Me, i - first))
            Next
            While rd.Read()
                Dim row(Names.Count - 1) As Object
                For i As Integer = 0 To row.Length - 1
                    row(i) = FoxProSql.FromDb(rd, i + first, Types(i))
                Next
                Rows.Add(row)
                Ids.Add(If(first = 1, rd.GetInt64(0), 0))
            End While
        End Sub

        Friend Property Cell(ByVal index As Integer) As Object
            Get
                If EOF Then Throw New InvalidOperationException("The recordset is at EOF: there is no current row.")
                Return Rows(Pos)(index)
            End Get
            Set(ByVal value As Object)
                If EOF Then Throw New InvalidOperationException("The recordset is at EOF: there is no current row.")
                Rows(Pos)(index) = value
                Changed.Add(index)
            End Set
        End Property
    End Class

    Public Class Fields
        Friend ReadOnly Items As New List(Of Field)

        ' A field by its position or by its name (any case).
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                If TypeOf Index Is String Then
                    Dim f As Field = Items.FirstOrDefault(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If f Is Nothing Then Throw New ArgumentException("The recordset has no field named " & Index & ".")
                    Return f
                End If
                Return Items(CInt(Index))
            End Get
        End Property
    End Class

    Public Class Field
        Private ReadOnly rs As RecordsetClass
        Private ReadOnly index As Integer

        Friend Sub New(ByVal rs As RecordsetClass, ByVal index As Integer)
            Me.rs = rs
            Me.index = index
        End Sub

        Friend ReadOnly Property Name As String
            Get
                Return rs.Names(index)
            End Get
        End Property

        Public Property Value As Object
            Get
                Return rs.Cell(index)
            End Get
            Set(ByVal v As Object)
                rs.Cell(index) = v
            End Set
        End Property

        ' The n of a character column C(n); a column declared without a size gives Integer.MaxValue.
        Public ReadOnly Property DefinedSize As Integer
            Get
                Dim m As Match = Regex.Match(rs.Types(index), "\((\d+)")
                Return If(m.Success, CInt(m.Groups(1).Value), Integer.MaxValue)
            End Get
        End Property
    End Class

End Namespace
