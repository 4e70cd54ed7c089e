Imports System.Diagnostics.Debug
''' <summary>
''' Values passed to HandleEvent by the host; only DOCUMENTLISTCHANGE is treated differently.
''' </summary>
<ComClass(SoManager.ClassId, SoManager.InterfaceId, SoManager.EventsId)>
Public Class SoManager
    'these properties and methods must be exposed 
    'to any application that launches the add-in
    Public Const ClassId As String = "563FBB25-7B1C-43D7-9B6B-A2ED905561D4"
    Public Const InterfaceId As String = "563FBB25-7B1C-43D7-9B6B-A2ED905561B4"
    Public Const EventsId As String = "563FBB25-7B1C-43D7-9B6B-A2ED905561C4"
    Private Const MAINQUERYCHANGE = &H1
    Private Const MAINQUERYPARAMCHANGE = &H2
    Private Const CURRENTFOLDERCHANGE = &H3
    Private Const USERLOGIN = &H4
    Private Const USERLOGOUT = &H5
    Private Const CURRENTFOLDERINFOCHANGE = &H6
    Private Const DOCUMENTLISTCHANGE = &H7
    Private Const APPQUITTING = &H8           'The application is about to quit.
    Private Const FOLDERADDED = &H9
    Private Const FOLDERDELETED = &HA    'This is reported only when the delete actual ful folder is deleted.
    'not when packets are restored
    Private Const FOLDERCHANGED = &HB
    Private Const INSTRUMENTCHANGED = &HC


    ''' <summary>
    ''' Queries that ask whether the host may go ahead, rather than notices of a change.
    ''' </summary>
    Private Const CANFOLDERCHANGE = &H3E8        'Return ERR_FALSE to cancel the operation
    Private Const CANUSEREXIT = &H3E9
    Private Const CANAPPQUIT = &H3EA

    Private Const COMM_CONFERENCEADDED = &H7D1
    Private Const COMM_CONFERENCEREMOVED = &H7D2
    Private Const COMM_CONFERENCEUPDATED = &H7D3
    Private Const COMM_MEMBERADDED = &H7D4
    Private Const COMM_MEMBERREMOVED = &H7D5
    Private Const COMM_MEMBERUPDATED = &H7D6
    Private Const COMM_DATACHANNELAVAILABLE = &H7D7
    Private Const NEV_COMM_LAUNCHEDBYREMOTE = &H7D8
    Private Const NEV_COMM_FOLDERSENT = &H7D9
    Private Const NEV_COMM_FOLDERRECEIVED = &H7DA

    Private Const SOD_CORRUPTED = -3
    Private Const SOD_ENDOFSTREAM = &H0
    Private Const SOD_BLOCKBEGIN = &H1
    Private Const SOD_BLOCKEND = &H2

    Private Const FID_MYVALUE1 As Integer = 1001
    Private Const FID_MYVALUE2 As Integer = 1002

    Public Admin As Boolean

    Public Event Open()

    ''' <summary>
    ''' The shared Manager reference is set before anything else runs.
    ''' </summary>
    Public Sub New()
        Manager = Me
        Write("New" & vbCrLf)

        DBConnection()

    End Sub

    ''' <summary>
    ''' Always returns False, because no value is ever assigned.
    ''' </summary>
    Public Function ActivateDoc(ByVal doc As Object) As Boolean



        Write("ActivateDoc")
    End Function
    
    Public Function DeleteDoc(ByVal doc As Object) As Boolean

        Write("DeleteDoc")

        Dim DocTp As String
        DocTp = CStr(doc.GetField("doctype"))
        ' Documents of type "annmanager" keep their annotation file, but DelDocument is still
        ' called for them.
        If DocTp.ToLower() <> "annmanager" Then
            Dim doc_id As String = doc.GetField("doc_id")
            Dim folderid As String = doc.GetField("fld_id")
            Dim AbsLocation As String = doc.AbsLocation

            Dim result As String = ""

            Dim Cmm2 As New ADODB.Command()
            Cmm2.ActiveConnection = gcn_SO
            Cmm2.Parameters.Append(Cmm2.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, doc_id))

            ' The document type becomes the table name in the SQL text. It is used only if it is
            ' made of word characters. Otherwise no query runs, result stays empty and no file is
            ' removed.
            If System.Text.RegularExpressions.Regex.IsMatch(DocTp, "^\w+$") Then
                Cmm2.CommandText = "select * from " & DocTp & " where DOC_ID=?"
                Dim rs As ADODB.Recordset
                rs = Cmm2.Execute()
                If Not rs.EOF Then
                    result = rs.Fields("annotation").Value
                End If
                rs.Close()
            End If

            'Now delete the file

            If Not String.IsNullOrEmpty(result) Then
                ' A value starting with "{" is not treated as a file name, so nothing is deleted
                ' for it.
                If Not result.StartsWith("{") Then
                    
                    ' If the stored value is already an absolute path, Path.Combine returns it
                    ' unchanged and AbsLocation is ignored.
                    Dim anpPath As String = IO.Path.Combine(AbsLocation, result)
                    ' A failed delete is ignored so that the document record is still removed
                    ' below.
                    Try
                        IO.File.Delete(anpPath)
                    Catch ex As Exception

                    End Try
                End If

            End If

        End If


        Return mdlMain.DelDocument(doc)
    End Function

    Public Function DoAction(ByVal doc As Object, ByVal action As String, ByVal params As String) As Boolean
        'This function is called to request an add-in to execute any 
        'associated action to this document. Example Open, Print, Edit etc.

        Write("Action " & action & vbCrLf)
        ' An unlicensed type stops every action, and the method returns False.
        If Not checkAuth(doc.Type) Then
            Return False
        End If


        Select Case action

            Case "Open"
                Try
                    Dim opener As New clsUtil
                    opener.Doc = doc
                    
                    opener.action = action
                    opener.params = params
                    ' The document opens on its own thread. For "Open" the method returns False
                    ' without waiting. Any other action returns True.
                    Dim th As New System.Threading.Thread(AddressOf opener.Open_Document)
                    th.Start()
                    Return False
                Catch ex As Exception
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Open")
                End Try


        End Select
        Return True
    End Function

    Public Function HandleEvent(ByVal eventId As Long, ByVal param As Long) As Integer
        'When the main application wants to signal 
        'the add-in of a status change this function is called.

        Write("HandleEvent " & Str(eventId) & " Param " & CStr(param))

        ' Every event except DOCUMENTLISTCHANGE closes all open forms.
        If eventId <> DOCUMENTLISTCHANGE Then

            If Forms.Count > 0 Then
                ' Each retry starts the enumeration over. A failure on the third pass is dropped.
                Try
                    For Each f As Form In Forms.Values
                        f.Close()
                    Next

                Catch er As Exception
                    Try
                        For Each f As Form In Forms.Values
                            f.Close()
                        Next

                    Catch er1 As Exception
                        Try
                            For Each f As Form In Forms.Values
                                f.Close()
                            Next
                        Catch

                        End Try
                    End Try
                End Try

                ' A return of 1 tells the host that some forms are still open.
                If Forms.Count > 0 Then
                    Return 1

                End If
                Return 0
            End If

        End If
        ' These cases are reached only for DOCUMENTLISTCHANGE or when no forms are open. They do
        ' nothing, so the result is 0.
        Select Case eventId


            Case APPQUITTING, CANAPPQUIT

            Case USERLOGOUT, CURRENTFOLDERCHANGE

            Case CANFOLDERCHANGE

        End Select
        Return 0


    End Function

    Public Function HasStreamData(ByVal doc As Object) As Boolean
        'Called to find about the stream property of this type
        'the add_in returns true if the stream must be saved 
        'otherwise return false.
        Write("HasStreamData")
        Return HasStrmData(doc)

    End Function

    Public Function IsDocOpen(ByVal doc As Object) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' When the type is not licensed, every open form is flagged to quit before False is returned.
    ''' </summary>
    Private Function checkAuth(ByVal docType As String)
        Dim entry As Object
        If Not Auth.isAuthorized(docType) Then
            MsgBox("This add-in must be registered. Please contact Northwind Imaging, inc.", MsgBoxStyle.Exclamation, docType)
            If Forms.Count > 0 Then

                For Each entry In Forms.Values
                    entry.Quit = True
                Next

            End If


            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' These fields hold NewDoc's latest arguments for Appl, which takes no arguments.
    ''' </summary>
    Private ddoctype As String
    Private pparams As String
    Private ffolder As Object
    Public Sub Appl()

        AddDocument(ddoctype, pparams, ffolder)
    End Sub

    Public Function NewDoc(ByVal doctype As String, ByVal Folder As Object, ByVal params As String) As Boolean
        'Called to add a new Document of this type
        'The add-in is expected to add the doc in the 
        'Folder 0 = Inbox, 1 = outbox, or another folder handle
        'where the calling application will wait 10 seconds then
        'pick up the added item and display it.

        If Not checkAuth(doctype) Then Return False


        Try

            ddoctype = doctype
            pparams = params
            ffolder = Folder
            Dim th As New System.Threading.Thread(Sub() AddDocument(doctype, params, Folder))
            ' Windows Forms needs a single-threaded apartment, so the thread is set to STA before
            ' it starts.
            th.SetApartmentState(Threading.ApartmentState.STA)
            th.Start()
            ' True means only that the thread has started. The document is added later.
            Return True
        Catch er As Exception
            MsgBox(er.ToString, MsgBoxStyle.Exclamation, "NewDoc")
        End Try
        Return False
    End Function

    Public Sub Quit()
        'Called to Quit the add-in. The add_-in is expected to perform necessary actions
        'to quit. If the add-in has any unsaved doc it should release it before the
        'call returns.

        If Not g_ManagerEvents Is Nothing Then

            ' The host is told the add-in is quitting before its references are dropped.
            g_ManagerEvents.Quitting()
        End If
        g_ManagerEvents = Nothing
        g_ManagerApplication = Nothing

        Write("Quit")

        Manager = Nothing
        GC.Collect()
        Me.Finalize()

    End Sub

    Public Function SetCallback(ByVal ManagerEvents As Object, ByVal managerApp As Object) As Boolean

        'The application
        Write("GetManagerSettimgs" & vbCrLf)

        ' Both references must be stored first, because GetManagerSettings reads
        ' g_ManagerApplication.
        g_ManagerApplication = managerApp

        g_ManagerEvents = ManagerEvents


        GetManagerSettings()

        Return True

    End Function

    Public Function SaveToStream(ByVal doc As Object, ByVal stream As Object) As Integer
        'This function is called when ever the object is saved.
        'The add-in is expected to save the data here into the
        'stream until InStrmFuncs can be used. When called from the InBoxLoader 
        'or Io.dll this str object won't support the IStream interface but will
        'have the equivalent methods like read/write


        Write("SaveToStream")

        Return Save_Stream(doc, stream)

    End Function
    Public Function LoadFromStream(ByVal doc As Object, ByVal stream As Object) As Integer
        'The same stream as save is passed to the add-in and 
        'is expected to read the data as how it was saved previously.

        Write("LoadFromStream " & doc.type)

        Return LoadStream(doc, stream)


    End Function
    Public Function ReceivedData(ByVal data As Object, ByVal Options As Long) As Boolean


        Write("LoadFromStream" & data)


        Return True

    End Function

    Public Sub GetManagerSettings()

        ' Admin is True only when the host's security manager grants "ADMIN".
        Admin = g_ManagerApplication.SecurityManager.HasRight("ADMIN")
    End Sub

End Class
