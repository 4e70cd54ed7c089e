''' <summary>
''' The add-in's shared state and helpers: the host's references, the database connection, the open
''' forms, and the document and annotation plumbing that SoManager and the forms call.
''' </summary>
Module mdlMain
    Public Manager As SoManager
    Public g_ManagerApplication As Object
    Public g_ManagerEvents As Object
    Public gcn_SO As ADODB.Connection
    ''' <summary>The open forms, keyed by their document or form key.</summary>
    Public Forms As New Dictionary(Of String, Form)
    Public Saved As Boolean
    Public shortDateFormat As String = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
    Public studyIDPrefix As String = ""

    Public Class FormTag
        Public gotoCytology As Boolean
    End Class

    Public Class soa2Info
        Public JSONAnnotations As String = ""
    End Class

    Public Class record
        Public Field As String
        Public Value As Object
        Public Type As ADODB.DataTypeEnum
    End Class

    ''' <summary>
    ''' Opens gcn_SO on the database named by settings.ini: the one beside the add-in, else the one
    ''' in the public "second opinion" folder.
    ''' </summary>
    Public Sub DBConnection()
        Dim settingsFile As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(mdlMain).Assembly.Location), "settings.ini")
        If Not IO.File.Exists(settingsFile) Then
            settingsFile = Environment.GetEnvironmentVariable("public") & "\second opinion\settings.ini"
        End If
        Dim databasePath As String = ""
        For Each item In New IniFile.IniFile(settingsFile, False).GetKeys("Locations")
            If LCase(item.Name) = "databasepath" Then databasePath = item.Value
        Next
        gcn_SO = New ADODB.Connection
        gcn_SO.Open("Driver={Microsoft Visual FoxPro Driver};UID=;PWD=;SourceDB=" & databasePath & ";SourceType=DBF;Exclusive=No;BackgroundFetch=Yes;Collate=Machine;Null=No;Deleted=No;", "", "")
    End Sub

    ''' <summary>The form that edits documents of this type, or Nothing for a type it does not know.</summary>
    Private Function CreateForm(ByVal doctype As String) As Form
        Select Case UCase(Trim(doctype))
            Case "ASFORMCHRR" : Return New frmASFORMCHRR
            Case "ASFORMCHSE" : Return New frmASFORMCHSE
            Case "ASFORMIVATA" : Return New frmASFORMIVATA
            Case "ASFORMIVTFTA" : Return New frmASFORMIVTFTA
            Case "ASFORMPE" : Return New frmASFORMPE
            Case "ASFORM" : Return New frmASFORM
            Case "ASFORM1" : Return New frmASFORM1
            Case "ASGENHRA" : Return New frmASGenHRA
            Case "ASFORM6MMA" : Return New frmASFORM6MMA
            Case "ASFORM6MTA" : Return New frmASFORM6MTA
            Case "ASFORMFVMA" : Return New frmASFORMFVMA
        End Select
        Return Nothing
    End Function

    ''' <summary>What NewDoc starts: a new document of this type in its form, keyed by a new GRI.</summary>
    Public Sub AddDocument(ByVal doctype As String, ByVal params As String, ByVal folder As Object)
        Dim frm As Object = CreateForm(doctype)
        If frm Is Nothing Then Return
        frm.Key = CStr(g_ManagerApplication.SystemUtility.CreateGRI())
        frm.NewDoc = True
        ' frmASFORM serves two visits: the host's params "Exam" asks for the exam form.
        If TypeOf frm Is frmASFORM Then frm.Variation(If(Trim(params) = "Exam", frmASFORM.VariationType.Exam, frmASFORM.VariationType.Screen), doctype)
        ShowDocument(frm)
    End Sub

    ''' <summary>What DoAction "Open" starts: the document's form, keyed by its doc_id.</summary>
    Public Sub OpenDocument(ByVal doc As Object, ByVal action As String, ByVal params As String)
        Dim frm As Object = CreateForm(doc.Type)
        If frm Is Nothing Then Return
        frm.Key = CStr(doc.GetField("doc_id")).Trim()
        frm.NewDoc = False
        If TypeOf frm Is frmASFORM Then frm.Variation(If(CStr(doc.GetField("descript")).Trim() = "HRA Exam Form", frmASFORM.VariationType.Exam, frmASFORM.VariationType.Screen), CStr(doc.Type).Trim())
        ShowDocument(frm)
    End Sub

    Private Sub ShowDocument(ByVal frm As Form)
        AddHandler frm.Closing, AddressOf Closing
        SyncLock Forms
            Forms.Add(CObj(frm).Key, frm)
        End SyncLock
        Application.Run(frm)
    End Sub

    ''' <summary>Handler of an open form's Closing: keeps its size and position and forgets it.</summary>
    Public Sub Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        AlnoRix.SizePositionRetainer.saveSizePosition(sender)
        SyncLock Forms
            Forms.Remove(sender.Key)
        End SyncLock
    End Sub

    ''' <summary>Deletes the document's rows: its form's row and its annotation rows.</summary>
    Public Function DelDocument(ByVal doc As Object) As Boolean
        Dim doctype As String = CStr(doc.GetField("doctype")).Trim()
        Dim doc_id As String = CStr(doc.GetField("doc_id")).Trim()
        Dim fld_id As String = CStr(doc.GetField("fld_id")).Trim()
        If doctype.ToLower() <> "annmanager" AndAlso Text.RegularExpressions.Regex.IsMatch(doctype, "^\w+$") Then
            Execute("DELETE FROM " & doctype & " WHERE doc_id=?", doc_id)
        End If
        For Each table As String In {"AllAnnotations", "Lesionannotations", "Lesionannotationspvs", "Biopsyannotations", "Biopsyannotationspvs"}
            Execute("DELETE FROM " & table & " WHERE fld_id=? AND doc_id=?", fld_id, doc_id)
        Next
        Return True
    End Function

    Public Sub Execute(ByVal sql As String, ParamArray values() As Object)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = gcn_SO
        cmd.CommandText = sql
        For Each value As Object In values
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adLongVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(value)), value))
        Next
        cmd.Execute()
    End Sub

    ''' <summary>The documents keep their data in the add-in's tables, so the host's stream holds none.</summary>
    Public Function HasStrmData(ByVal doc As Object) As Boolean
        Return False
    End Function

    Public Function Save_Stream(ByVal doc As Object, ByVal stream As Object) As Integer
        Return 0
    End Function

    Public Function LoadStream(ByVal doc As Object, ByVal stream As Object) As Integer
        Return 0
    End Function

    Public Function createHeaderText(ByVal studyId As String, ByVal dateText As String) As String
        Return "Study ID: " & studyId & "    Date: " & dateText
    End Function

    ''' <summary>The text of a value, trimmed; DBNull or blank gives the default.</summary>
    Public Function StrNull(ByVal value As Object, ByVal defaultValue As String) As String
        Return CategoryController.CategoryController.StrNull(value, defaultValue)
    End Function

    ''' <summary>A stored date as shortDateFormat text; "" when there is none.</summary>
    Public Function DateNull(ByVal value As Object) As String
        If IsDate(value) AndAlso CDate(value) <> Date.MinValue Then Return CDate(value).ToString(shortDateFormat)
        Return ""
    End Function

    Public Function getLastDiagramIndex(ByVal defaultIndex As Integer, ByVal formName As String) As Integer
        Return CInt(GetSetting("ASForm", formName, "LastDiagramIndex", CStr(defaultIndex)))
    End Function

    Public Sub setLastDiagramIndex(ByVal index As Integer, ByVal formName As String)
        SaveSetting("ASForm", formName, "LastDiagramIndex", CStr(index))
    End Sub

    ''' <summary>
    ''' The date (or date and time) of a date picker's text as a literal, followed by the WHERE that
    ''' picks the document; a blank picker gives the empty date.
    ''' </summary>
    Public Function getUpdateDateString(ByVal text As String, ByVal key As String, ByVal withTime As Boolean) As String
        Return dateLiteral(text, withTime) & " WHERE doc_id=[" & key & "]"
    End Function

    ''' <summary>The date (or date and time) of a date picker's text as a literal; the empty date when it holds none.</summary>
    Public Function dateLiteral(ByVal text As String, ByVal withTime As Boolean) As String
        Dim value As Date
        Dim literal As String = "{}"
        If Date.TryParse(text, value) Then
            literal = If(withTime, "DATETIME(" & value.Year & "," & value.Month & "," & value.Day & "," & value.Hour & "," & value.Minute & "," & value.Second & ")",
                                   "DATE(" & value.Year & "," & value.Month & "," & value.Day & ")")
        End If
        Return literal
    End Function

    ''' <summary>Text for a [ ] literal: a "]" would end it, so it is joined in as a separate literal.</summary>
    Public Function sanitize(ByVal text As String) As String
        Return If(text, "").Replace("]", "]+']'+[")
    End Function

    ''' <summary>Writes one (long) value into a document's column through a parameter.</summary>
    Public Sub safeUpdateRecord(ByVal table As String, ByVal key As String, ByVal r As record)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = gcn_SO
        cmd.CommandText = "UPDATE " & table & " SET " & r.Field & "=? WHERE doc_id=?"
        cmd.Parameters.Append(cmd.CreateParameter(r.Field, r.Type, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(r.Value)), r.Value))
        cmd.Parameters.Append(cmd.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, key))
        cmd.Execute()
    End Sub

    ''' <summary>The folder of the document's files (the host document's AbsLocation).</summary>
    Private Function DocumentLocation(ByVal key As String) As String
        Return g_ManagerApplication.AllFolders.Folder.documents.Locate(key, 0).AbsLocation
    End Function

    ''' <summary>
    ''' Stores the annotations in a file beside the document and its name in the column; the file
    ''' keeps the name the column already holds.
    ''' </summary>
    Public Sub SaveAnnotationsToFile(ByVal rs As Object, ByVal json As String, ByVal table As String, ByVal key As String, ByVal column As String)
        Dim fileName As String = ""
        If Not String.IsNullOrEmpty(json) Then
            fileName = StrNull(rs.Fields(column).Value, "")
            If fileName = "" OrElse fileName.StartsWith("{") Then fileName = table & "_" & key & ".soa2"
            IO.File.WriteAllText(IO.Path.Combine(DocumentLocation(key), fileName), json)
        End If
        Execute("UPDATE " & table & " SET " & column & "=? WHERE doc_id=?", fileName, key)
    End Sub

    ''' <summary>
    ''' The annotations of a document's row: read from the file the column names; JSON still held in
    ''' the column itself is moved to a file first.
    ''' </summary>
    Public Function LoadAndFixAnnotationsFromDBToFile(ByVal rs As Object, ByVal table As String, ByVal key As String, ByVal column As String) As soa2Info
        Dim info As New soa2Info
        Dim value As String = StrNull(rs.Fields(column).Value, "")
        If value.StartsWith("{") Then
            info.JSONAnnotations = value
            SaveAnnotationsToFile(rs, value, table, key, column)
        ElseIf value <> "" Then
            Dim fileName As String = IO.Path.Combine(DocumentLocation(key), value)
            If IO.File.Exists(fileName) Then info.JSONAnnotations = IO.File.ReadAllText(fileName)
        End If
        Return info
    End Function

    ''' <summary>
    ''' Fills each control from the column of its name in a document's row: a check box or radio
    ''' button from a logical, any other control from text.
    ''' </summary>
    Public Sub loadControls(ByVal rs As Object, ByVal controls() As Control)
        For Each c As Control In controls
            If TypeOf c Is CheckBox OrElse TypeOf c Is RadioButton Then
                CObj(c).Checked = CBool(rs.Fields(c.Name).Value)
            Else
                c.Text = CStr(rs.Fields(c.Name).Value)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes each control into the column of its name in the document's row, one UPDATE a column:
    ''' a check box or radio button as a logical, any other control its text.
    ''' </summary>
    Public Sub saveControls(ByVal table As String, ByVal key As String, ByVal controls() As Control)
        For Each c As Control In controls
            If TypeOf c Is CheckBox OrElse TypeOf c Is RadioButton Then
                Execute("UPDATE " & table & " SET " & c.Name & " = (." & CObj(c).Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=?", key)
            Else
                Execute("UPDATE " & table & " SET " & c.Name & " = ? WHERE doc_id=?", c.Text, key)
            End If
        Next
    End Sub

    ''' <summary>Fills a combo with the values of one of the host's pick lists.</summary>
    Public Sub fillLookup(ByVal combo As ComboBox, ByVal category As String)
        combo.Items.Clear()
        combo.Items.AddRange(CStr(g_ManagerApplication.lookups.getValuesList(category, "", False)).Split(vbLf))
    End Sub

    ''' <summary>F2 on a lookup combo: the host's pick list, whose choice (which may be new) the combo takes.</summary>
    Public Sub pickLookup(ByVal combo As ComboBox, ByVal category As String, ByVal caption As String)
        Dim choice As String = g_ManagerApplication.lookups.UserSelect(category, "", "", False, caption)
        fillLookup(combo, category)
        If Not String.IsNullOrEmpty(choice) Then combo.Text = choice
    End Sub

    Public Sub DisposeShapeContainer(ByVal container As Microsoft.VisualBasic.PowerPacks.ShapeContainer)
        If container IsNot Nothing Then container.Dispose()
    End Sub
End Module
