' Stand-in for the host document manager (a whole host program, not rebuilt): only the objects and
' members the add-in calls late-bound. Folders and documents live in the host's own tables (xfolder,
' xdoc) of the same database, lookups in its lookups table. The licence answer always refuses.

''' <summary>The host application handed to SoManager.SetCallback.</summary>
Public Class ManagerApplication
    Friend ReadOnly Connection As ADODB.Connection
    Friend ReadOnly DocumentPath As String
    Public ReadOnly Property SecurityManager As New SecurityManager
    Public ReadOnly Property SystemUtility As New SystemUtility
    Public ReadOnly Property AllFolders As New AllFolders
    Public ReadOnly Property lookups As Lookups

    Public Sub New(ByVal databasePath As String, ByVal documentPath As String)
        Connection = New ADODB.Connection
        Connection.Open("Driver={Microsoft Visual FoxPro Driver};UID=;PWD=;SourceDB=" & databasePath & ";SourceType=DBF;Exclusive=No;BackgroundFetch=Yes;Collate=Machine;Null=No;Deleted=No;", "", "")
        Me.DocumentPath = documentPath
        lookups = New Lookups(Connection)
    End Sub

    ''' <summary>Opens the folder (patient) with this id, creating its row when it is new.</summary>
    Public Function OpenFolder(ByVal fld_id As String, Optional ByVal visibleId As String = "") As Folder
        Dim rs As ADODB.Recordset = Query("select * from xfolder where fld_id=?", fld_id)
        If rs.EOF Then
            rs = New ADODB.Recordset
            rs.Open("xfolder", Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
            rs.AddNew()
            rs.Fields("fld_id").Value = fld_id
            rs.Fields("descript").Value = visibleId
            rs.Fields("visible_id").Value = visibleId
            rs.Update()
        End If
        AllFolders.Folder = New Folder(Me, fld_id, CStr(rs.Fields("visible_id").Value).Trim())
        Return AllFolders.Folder
    End Function

    ''' <summary>A query over the folders; only the FLD_ID condition of the where text is used.</summary>
    Public Function NewFoldersQuery(ByVal where As String, ByVal order As String) As FoldersQuery
        Dim m = Text.RegularExpressions.Regex.Match(where, "FLD_ID='([^']*)'", Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim found As Folder = Nothing
        If m.Success Then
            Dim rs As ADODB.Recordset = Query("select * from xfolder where fld_id=? and deleted=0", m.Groups(1).Value)
            If Not rs.EOF Then found = New Folder(Me, m.Groups(1).Value, CStr(rs.Fields("visible_id").Value).Trim())
        End If
        Return New FoldersQuery With {.Folder = found}
    End Function

    Friend Function Query(ByVal sql As String, ParamArray values() As String) As ADODB.Recordset
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Connection
        cmd.CommandText = sql
        For Each v As String In values
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, v))
        Next
        Return cmd.Execute()
    End Function
End Class

Public Class SecurityManager
    Public ReadOnly Rights As New List(Of String) From {"ADMIN"}

    Public Function HasRight(ByVal right As String) As Boolean
        Return Rights.Contains(right)
    End Function
End Class

Public Class SystemUtility
    ''' <summary>The add-in licence check. This stand-in has no licences: it always refuses.</summary>
    Public Function isAddinAuthorized(ByVal addInId As Integer, ByVal featureId As Integer) As Boolean
        Return False
    End Function

    ''' <summary>A new global record id for a document.</summary>
    Public Function CreateGRI() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 24).ToUpperInvariant()
    End Function
End Class

Public Class AllFolders
    ''' <summary>The open folder; a closed one when none is open.</summary>
    Public Property Folder As Folder = New Folder(Nothing, "", "")
End Class

Public Class FoldersQuery
    Public Property Folder As Folder

    Public Function MoveFirst() As Integer
        Return If(Folder Is Nothing, -1, 0)
    End Function
End Class

Public Class Folder
    Private ReadOnly app As ManagerApplication
    Public ReadOnly Property fld_id As String
    Public ReadOnly Property Visible_id As String
    Public ReadOnly Property documents As Documents

    Friend Sub New(ByVal app As ManagerApplication, ByVal fld_id As String, ByVal visibleId As String)
        Me.app = app
        Me.fld_id = fld_id
        Me.Visible_id = visibleId
        documents = New Documents(app, Me)
    End Sub

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return app IsNot Nothing
        End Get
    End Property

    ''' <summary>The folder's document files: DocumentPath/fld_id/.</summary>
    Friend ReadOnly Property AbsLocation As String
        Get
            Dim dir As String = Path.Combine(app.DocumentPath, fld_id)
            Directory.CreateDirectory(dir)
            Return dir & Path.DirectorySeparatorChar
        End Get
    End Property
End Class

Public Class Documents
    Private ReadOnly app As ManagerApplication
    Private ReadOnly folder As Folder

    Friend Sub New(ByVal app As ManagerApplication, ByVal folder As Folder)
        Me.app = app
        Me.folder = folder
    End Sub

    ''' <summary>A new document of the folder; an empty id gets a new one. It is stored by Flush.</summary>
    Public Function Add(ByVal docId As String, ByVal type As String, ByVal location As String, ByVal descript As String) As Document
        If String.IsNullOrEmpty(docId) Then docId = app.SystemUtility.CreateGRI()
        Return New Document(app, folder) With {.doc_id = docId, .Type = type, .Location = location, .Descript = descript}
    End Function

    ''' <summary>The folder's document whose doc_id (by 0) or description (by 1) is value, else Nothing.</summary>
    Public Function Locate(ByVal value As String, ByVal by As Integer) As Document
        Dim rs As ADODB.Recordset = app.Query("select * from xdoc where fld_id=? and " & If(by = 1, "descript", "doc_id") & "=?", folder.fld_id, value)
        If rs.EOF Then Return Nothing
        Return Document.FromRow(app, folder, rs)
    End Function

    Default Public ReadOnly Property Item(ByVal docId As String) As Document
        Get
            Return Locate(docId, 0)
        End Get
    End Property
End Class

Public Class Document
    Private ReadOnly app As ManagerApplication
    Private ReadOnly folder As Folder
    Public Property doc_id As String
    Public Property Type As String
    Public Property Location As String
    Public Property Descript As String
    Public Property source As String = ""

    Friend Sub New(ByVal app As ManagerApplication, ByVal folder As Folder)
        Me.app = app
        Me.folder = folder
    End Sub

    Friend Shared Function FromRow(ByVal app As ManagerApplication, ByVal folder As Folder, ByVal rs As ADODB.Recordset) As Document
        Return New Document(app, folder) With {.doc_id = CStr(rs.Fields("doc_id").Value).Trim(), .Type = CStr(rs.Fields("doctype").Value).Trim(),
            .Location = CStr(rs.Fields("location").Value).Trim(), .Descript = CStr(rs.Fields("descript").Value).Trim(), .source = CStr(rs.Fields("source").Value).Trim()}
    End Function

    Public ReadOnly Property fld_id As String
        Get
            Return folder.fld_id
        End Get
    End Property

    Public ReadOnly Property AbsLocation As String
        Get
            Return folder.AbsLocation
        End Get
    End Property

    Public Function GetField(ByVal name As String) As Object
        Select Case name.ToLowerInvariant()
            Case "doctype" : Return Type
            Case "doc_id" : Return doc_id
            Case "fld_id" : Return fld_id
            Case "location" : Return Location
            Case "descript" : Return Descript
        End Select
        Return Nothing
    End Function

    ''' <summary>Writes the document's row into xdoc, adding it when it is new.</summary>
    Public Sub Flush()
        Dim rs As ADODB.Recordset = app.Query("select * from xdoc where doc_id=?", doc_id)
        If rs.EOF Then
            rs = New ADODB.Recordset
            rs.Open("xdoc", app.Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
            rs.AddNew()
            rs.Fields("doc_id").Value = doc_id
            rs.Fields("fld_id").Value = fld_id
        End If
        rs.Fields("doctype").Value = If(Type, "")
        rs.Fields("location").Value = If(Location, "")
        rs.Fields("descript").Value = If(Descript, "")
        rs.Fields("source").Value = If(source, "")
        rs.Update()
    End Sub

    ''' <summary>Removes the document's row from xdoc (after the add-in's DeleteDoc).</summary>
    Public Sub Delete()
        app.Query("delete from xdoc where doc_id=?", doc_id)
    End Sub
End Class

''' <summary>The host's pick lists (table lookups: category, scope, value).</summary>
Public Class Lookups
    Private ReadOnly connection As ADODB.Connection

    Friend Sub New(ByVal connection As ADODB.Connection)
        Me.connection = connection
    End Sub

    ''' <summary>The category's values, one per line (LF).</summary>
    Public Function getValuesList(ByVal category As String, ByVal scope As String, ByVal includeExtended As Boolean) As String
        Dim values As New List(Of String)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = connection
        cmd.CommandText = "select value from lookups where category=? and scope=? order by value"
        cmd.Parameters.Append(cmd.CreateParameter("CATEGORY", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 40, category))
        cmd.Parameters.Append(cmd.CreateParameter("SCOPE", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 40, scope))
        Dim rs As ADODB.Recordset = cmd.Execute()
        While Not rs.EOF
            values.Add(CStr(rs.Fields("value").Value).Trim())
            rs.MoveNext()
        End While
        Return String.Join(vbLf, values)
    End Function

    ''' <summary>The pick-list dialog: the user picks a value or types a new one, which joins the
    ''' list. Returns the choice, or "" when cancelled.</summary>
    Public Function UserSelect(ByVal category As String, ByVal scope As String, ByVal defaultValue As String, ByVal includeExtended As Boolean, ByVal caption As String) As String
        Using dlg As New Form With {.Text = caption, .Name = "UserSelect", .ClientSize = New Drawing.Size(260, 250), .FormBorderStyle = FormBorderStyle.FixedDialog}
            Dim list As New ListBox With {.Name = "List", .Bounds = New Drawing.Rectangle(8, 8, 244, 170)}
            Dim entry As New TextBox With {.Name = "Entry", .Bounds = New Drawing.Rectangle(8, 184, 244, 20), .Text = defaultValue}
            Dim ok As New Button With {.Name = "OK", .Text = "OK", .DialogResult = DialogResult.OK, .Bounds = New Drawing.Rectangle(96, 216, 75, 25)}
            Dim cancel As New Button With {.Name = "Cancel", .Text = "Cancel", .DialogResult = DialogResult.Cancel, .Bounds = New Drawing.Rectangle(177, 216, 75, 25)}
            list.Items.AddRange(getValuesList(category, scope, includeExtended).Split(New Char() {CChar(vbLf)}, StringSplitOptions.RemoveEmptyEntries))
            AddHandler list.SelectedIndexChanged, Sub() entry.Text = CStr(list.SelectedItem)
            dlg.Controls.AddRange(New Control() {list, entry, ok, cancel})
            dlg.AcceptButton = ok
            dlg.CancelButton = cancel
            If dlg.ShowDialog() <> DialogResult.OK OrElse entry.Text.Trim() = "" Then Return ""
            Dim choice As String = entry.Text.Trim()
            If Not list.Items.Contains(choice) Then
                Dim rs As New ADODB.Recordset
                rs.Open("lookups", connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
                rs.AddNew()
                rs.Fields("category").Value = category
                rs.Fields("scope").Value = scope
                rs.Fields("value").Value = choice
                rs.Update()
            End If
            Return choice
        End Using
    End Function
End Class

''' <summary>The host's event sink handed to SoManager.SetCallback.</summary>
Public Class ManagerEvents
    Public Property HasQuit As Boolean

    Public Sub Quitting()
        HasQuit = True
    End Sub
End Class
