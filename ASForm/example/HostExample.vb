' Example host: does the host document manager's part and no more. It opens a folder, creates the
' add-in's SoManager, hands it the host's objects (SetCallback) and makes the calls given on its
' command line:
'   HostExample <database folder> <documents folder> <folder id> command...
'   commands: newdoc <type> | open <doc_id> | delete <doc_id> | event <id> | save <doc_id> | load <doc_id> | quit
Module HostExample
    Sub Main(ByVal args As String())
        Dim app As New Host.ManagerApplication(args(0), args(1))
        Dim folder As Host.Folder = app.OpenFolder(args(2), args(2))
        Dim events As New Host.ManagerEvents
        Dim addIn As New ASForm.SoManager
        Console.WriteLine("SetCallback: " & addIn.SetCallback(events, app) & ", ADMIN: " & addIn.Admin)
        Dim i As Integer = 3
        While i < args.Length
            Dim command As String = args(i).ToLowerInvariant()
            Dim arg As String = If(i + 1 < args.Length, args(i + 1), "")
            Dim doc As Host.Document = folder.documents.Locate(arg, 0)
            Select Case command
                Case "newdoc" : Console.WriteLine("NewDoc " & arg & ": " & addIn.NewDoc(arg, folder, ""))
                Case "open" : Console.WriteLine("DoAction Open " & arg & ": " & addIn.DoAction(doc, "Open", ""))
                Case "delete"
                    Console.WriteLine("DeleteDoc " & arg & ": " & addIn.DeleteDoc(doc))
                    doc.Delete()
                Case "event" : Console.WriteLine("HandleEvent " & arg & ": " & addIn.HandleEvent(CLng(arg), 0))
                Case "save"
                    Console.WriteLine("HasStreamData " & arg & ": " & addIn.HasStreamData(doc))
                    Console.WriteLine("SaveToStream " & arg & ": " & addIn.SaveToStream(doc, New IO.MemoryStream()))
                Case "load" : Console.WriteLine("LoadFromStream " & arg & ": " & addIn.LoadFromStream(doc, New IO.MemoryStream()))
                Case "quit"
                    addIn.Quit()
                    Console.WriteLine("Quit: host told " & events.HasQuit)
                    i -= 1
            End Select
            i += 2
        End While
    End Sub
End Module
