Imports Mono.Data.Sqlite

' A run of the add-in as the host joins it: a run folder with the database (made from the schema
' files) and settings.ini found through the "public" folder, the host stand-in with an open folder,
' and SoManager with the host's objects handed in. Forms open as NewDoc/DoAction "Open" start them
' (behind the licence check): mdlMain.AddDocument/OpenDocument on a thread of their own.
Public Class AddIn
    Implements IDisposable

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "asform" & Path.GetRandomFileName().Replace(".", ""))
    Public ReadOnly Host As Host.ManagerApplication
    Public ReadOnly Events As New Host.ManagerEvents
    Public ReadOnly Manager As SoManager
    Public ReadOnly Folder As Host.Folder

    Public Sub New()
        Dim db As String = Path.Combine(Root, "db")
        Directory.CreateDirectory(db)
        Using c As New SqliteConnection("Data Source=" & Path.Combine(db, "database.db"))
            c.Open()
            For Each schema In {"HostSchema.sql", "ASForm.sql"}
                Using cmd = c.CreateCommand()
                    cmd.CommandText = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, schema))
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        File.WriteAllText(Root & "\second opinion\settings.ini", "[Locations]" & vbLf & "DatabasePath=" & db & vbLf & "DocumentPath=" & Path.Combine(Root, "docs") & vbLf)
        Environment.SetEnvironmentVariable("public", Root)
        Host = New Host.ManagerApplication(db, Path.Combine(Root, "docs"))
        Folder = Host.OpenFolder("F1", "P-001")
        Manager = New SoManager()
        Manager.SetCallback(Events, Host)
    End Sub

    ''' <summary>The thread each form opened by Open runs on.</summary>
    Private Shared ReadOnly threads As New Dictionary(Of Form, Threading.Thread)

    ''' <summary>Runs start (which shows a form and waits) on its own STA thread and returns the form once shown.</summary>
    Public Function Open(ByVal start As Action) As Form
        Dim before As New List(Of Form)(mdlMain.Forms.Values)
        Dim th As New Threading.Thread(Sub() start())
        th.SetApartmentState(Threading.ApartmentState.STA)
        th.IsBackground = True
        th.Start()
        Dim deadline As Date = Now.AddSeconds(60)
        While Now < deadline
            For Each f In New List(Of Form)(mdlMain.Forms.Values)
                If Not before.Contains(f) AndAlso f.IsHandleCreated AndAlso f.Visible Then
                    threads(f) = th
                    Return f
                End If
            Next
            Threading.Thread.Sleep(50)
        End While
        Throw New TimeoutException("no form opened")
    End Function

    Public Function NewDocument(ByVal doctype As String) As Form
        Return Open(Sub() mdlMain.AddDocument(doctype, "", Folder))
    End Function

    Public Function OpenDocument(ByVal docId As String) As Form
        Dim doc As Host.Document = Folder.documents.Locate(docId, 0)
        Return Open(Sub() mdlMain.OpenDocument(doc, "Open", ""))
    End Function

    ''' <summary>Runs action on the form's thread and waits for it to end (a message box left open fails it).</summary>
    Public Shared Sub OnForm(ByVal form As Form, ByVal action As Action)
        Dim r As IAsyncResult = form.BeginInvoke(action)
        If Not r.AsyncWaitHandle.WaitOne(30000) Then Throw New TimeoutException("the form is blocked (a message box?)")
        form.EndInvoke(r)
    End Sub

    ''' <summary>
    ''' Waits until the form is closed and gone from mdlMain.Forms, and its thread has ended (Mono's
    ''' X11 driver can hang when a finished form's thread still reads the display).
    ''' </summary>
    Public Shared Sub WaitClosed(ByVal form As Form)
        Dim deadline As Date = Now.AddSeconds(30)
        While mdlMain.Forms.ContainsValue(form) AndAlso Now < deadline
            Threading.Thread.Sleep(50)
        End While
        Assert.False(mdlMain.Forms.ContainsValue(form), "form still open")
        Dim th As Threading.Thread = Nothing
        If threads.TryGetValue(form, th) Then
            Assert.True(th.Join(30000), "the form's thread still runs")
            threads.Remove(form)
        End If
    End Sub

    ''' <summary>One value of a table's row, through SQLite itself.</summary>
    Public Function Value(ByVal sql As String, ParamArray args() As Object) As Object
        Using c As New SqliteConnection("Data Source=" & Path.Combine(Root, "db", "database.db"))
            c.Open()
            Using cmd = c.CreateCommand()
                cmd.CommandText = sql
                For Each a In args
                    cmd.Parameters.Add(New SqliteParameter With {.Value = a})
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In New List(Of Form)(mdlMain.Forms.Values)
            f.BeginInvoke(Sub() f.Close())
            WaitClosed(f)
        Next
        Directory.Delete(Root, True)
        File.Delete(Root & "\second opinion\settings.ini")
    End Sub
End Class

Public Module Dialogs
    ''' <summary>
    ''' Runs work while watching for the message box it shows; closes the box and returns its title
    ''' (Nothing when none showed) together with its result.
    ''' </summary>
    Public Function WithMessageBox(Of T)(ByVal work As Func(Of T), ByRef title As String) As T
        Dim seen As String = Nothing
        Dim done As Boolean = False
        Dim watcher As New Threading.Thread(
            Sub()
                While Not done
                    For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                        If f.Modal AndAlso Not mdlMain.Forms.ContainsValue(f) Then
                            seen = f.Text
                            f.Invoke(Sub() f.Close())
                        End If
                    Next
                    Threading.Thread.Sleep(50)
                End While
            End Sub)
        watcher.Start()
        Try
            Return work()
        Finally
            done = True
            watcher.Join()
            title = seen
        End Try
    End Function
End Module
