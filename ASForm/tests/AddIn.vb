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

    ''' <summary>The thread each form opened by Open or Show runs on.</summary>
    Private Shared ReadOnly threads As New Dictionary(Of Form, Threading.Thread)

    ''' <summary>What opened each dialog of OpenDialog: its form and the call, which waits while the dialog shows.</summary>
    Private Shared ReadOnly openers As New Dictionary(Of Form, KeyValuePair(Of Form, IAsyncResult))

    Private Shared Function StartThread(ByVal start As Action) As Threading.Thread
        Dim th As New Threading.Thread(Sub() start())
        th.SetApartmentState(Threading.ApartmentState.STA)
        th.IsBackground = True
        th.Start()
        Return th
    End Function

    ''' <summary>Polls find until it gives a value; fails after the seconds.</summary>
    Private Shared Function WaitFor(Of T As Class)(ByVal find As Func(Of T), ByVal failure As String, Optional ByVal seconds As Integer = 30) As T
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do
            Dim found As T = find()
            If found IsNot Nothing Then Return found
            Threading.Thread.Sleep(50)
        Loop While Now < deadline
        Throw New TimeoutException(failure)
    End Function

    ''' <summary>The forms in mdlMain.Forms (the form threads change it under its lock).</summary>
    Private Shared Function Registered() As List(Of Form)
        SyncLock mdlMain.Forms
            Return New List(Of Form)(mdlMain.Forms.Values)
        End SyncLock
    End Function

    ''' <summary>Runs start (which shows a form and waits) on its own STA thread and returns the form once shown.</summary>
    Public Function Open(ByVal start As Action) As Form
        Dim before As List(Of Form) = Registered()
        Dim th As Threading.Thread = StartThread(start)
        Dim form As Form = WaitFor(Function() Registered().FirstOrDefault(Function(f) Not before.Contains(f) AndAlso f.IsHandleCreated AndAlso f.Visible), "no form opened", 60)
        threads(form) = th
        Return form
    End Function

    ''' <summary>
    ''' Runs a form that no document opens (as the larger program starts one) on an STA thread of its
    ''' own and returns it once shown.
    ''' </summary>
    Public Function Show(Of T As Form)(ByVal create As Func(Of T)) As T
        Dim form As T = Nothing
        Dim failure As Exception = Nothing
        Dim th As Threading.Thread = StartThread(Sub()
                                                     Try
                                                         form = create()
                                                         Application.Run(form)
                                                     Catch ex As Exception
                                                         failure = ex
                                                     End Try
                                                 End Sub)
        WaitFor(Function()
                    If failure IsNot Nothing Then Throw New Exception("the form did not start", failure)
                    Return If(form IsNot Nothing AndAlso form.IsHandleCreated AndAlso form.Visible, form, Nothing)
                End Function, "no form opened", 60)
        threads(form) = th
        Return form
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
        If Not r.AsyncWaitHandle.WaitOne(30000) Then
            Throw New TimeoutException("the form is blocked by " & String.Join(", ", OpenForms().Where(Function(f) f.Modal).Select(Function(f) """" & f.Text & """")))
        End If
        form.EndInvoke(r)
    End Sub

    ''' <summary>Application.OpenForms as it stands (the form threads change it).</summary>
    Private Shared Function OpenForms() As List(Of Form)
        Try
            Return Application.OpenForms.Cast(Of Form)().ToList()
        Catch ex As InvalidOperationException
            Return New List(Of Form)
        End Try
    End Function

    Public Shared Function Descendants(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    ''' <summary>A key released on the control, as the keyboard raises it.</summary>
    Public Shared Sub KeyUp(ByVal control As Control, ByVal key As Keys)
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(control, {New KeyEventArgs(key)})
    End Sub

    ''' <summary>The form's button of that name, or of that caption (without its access key).</summary>
    Private Shared Function FindButton(ByVal form As Form, ByVal button As String) As Button
        Return Descendants(form).OfType(Of Button)().First(Function(b) b.Name = button OrElse b.Text.Replace("&", "") = button)
    End Function

    ''' <summary>Clicks the form's button (name or caption) on the form's thread.</summary>
    Public Shared Sub Press(ByVal form As Form, ByVal button As String)
        OnForm(form, Sub() FindButton(form, button).PerformClick())
    End Sub

    ''' <summary>The shown form of type T (a dialog, popup or message box), of that title or name if one is given.</summary>
    Public Shared Function Shown(Of T As Form)(Optional ByVal title As String = Nothing) As T
        Return WaitFor(Function() OpenForms().OfType(Of T)().FirstOrDefault(
                           Function(f) f.Visible AndAlso f.IsHandleCreated AndAlso Not f.IsDisposed AndAlso (title Is Nothing OrElse f.Text = title OrElse f.Name = title)),
                       If(title, GetType(T).Name) & " did not show")
    End Function

    ''' <summary>
    ''' Runs open on the form's thread (a click or key that shows a modal dialog and waits for it) and
    ''' returns the dialog of type T (of that title or name) once it shows. Answer closes it.
    ''' </summary>
    Public Shared Function OpenDialog(Of T As Form)(ByVal form As Form, ByVal open As Action, Optional ByVal title As String = Nothing) As T
        Dim opening As IAsyncResult = form.BeginInvoke(open)
        Dim dialog As T = Shown(Of T)(title)
        openers(dialog) = New KeyValuePair(Of Form, IAsyncResult)(form, opening)
        Return dialog
    End Function

    ''' <summary>Clicks the form's button (name or caption) that shows a modal dialog; returns the dialog once it shows.</summary>
    Public Shared Function OpenDialog(Of T As Form)(ByVal form As Form, ByVal button As String, Optional ByVal title As String = Nothing) As T
        Return OpenDialog(Of T)(form, Sub() FindButton(form, button).PerformClick(), title)
    End Function

    ''' <summary>
    ''' Presses the dialog's button and waits until what opened it has returned, so that the form has
    ''' taken the dialog's result (under Mono a form closed before its dialog's ShowDialog returned
    ''' never ends its Application.Run).
    ''' </summary>
    Public Shared Sub Answer(ByVal dialog As Form, ByVal button As String)
        Press(dialog, button)
        Dim opener As KeyValuePair(Of Form, IAsyncResult) = openers(dialog)
        openers.Remove(dialog)
        If Not opener.Value.AsyncWaitHandle.WaitOne(30000) Then Throw New TimeoutException(dialog.Text & " answered, but its opener did not return")
        opener.Key.EndInvoke(opener.Value)
    End Sub

    ''' <summary>Opens the dialog by the form's button, runs work on the dialog's thread and answers it with the button answer.</summary>
    Public Shared Sub InDialog(Of T As Form)(ByVal form As Form, ByVal button As String, ByVal work As Action(Of T), ByVal answer As String)
        Dim dialog As T = OpenDialog(Of T)(form, button)
        OnForm(dialog, Sub() work(dialog))
        AddIn.Answer(dialog, answer)
    End Sub

    ''' <summary>
    ''' Waits until the form is closed and gone from mdlMain.Forms, and its thread has ended (Mono's
    ''' X11 driver can hang when a finished form's thread still reads the display).
    ''' </summary>
    Public Shared Sub WaitClosed(ByVal form As Form)
        Dim deadline As Date = Now.AddSeconds(30)
        While Registered().Contains(form) AndAlso Now < deadline
            Threading.Thread.Sleep(50)
        End While
        Assert.False(Registered().Contains(form), "form still open")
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
        ' What a failed test left open: its dialogs and message boxes first (a form closed under its
        ' dialog keeps its thread), then its forms.
        For Each d In Enumerable.Reverse(OpenForms().Where(Function(f) f.Modal AndAlso f.IsHandleCreated).ToList())
            d.BeginInvoke(Sub() d.Close())
        Next
        For Each opener In openers.Values
            opener.Value.AsyncWaitHandle.WaitOne(30000)
        Next
        openers.Clear()
        For Each f In Registered().Union(threads.Keys).ToList()
            If f.IsHandleCreated AndAlso Not f.IsDisposed Then f.BeginInvoke(Sub() f.Close())
            WaitClosed(f)
        Next
        Directory.Delete(Root, True)
        File.Delete(Root & "\second opinion\settings.ini")
        File.Delete(Root & "\second opinion\SizePositionRetainer.json")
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
