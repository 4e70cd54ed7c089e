''' <summary>
''' A form for browsing and editing the CLOOKUP rows of one category, the category given by Key,
''' over the ADODB connection passed to the constructor. reload fills lvNav from LoadExt, keeping
''' each ExtVal in its item's Tag. Selecting an item shows its text in tbText, and typing sets
''' Modef, which the save button, the close prompt and the validating prompt all read. New rows get
''' their ID from MaxId, and after a move UpdateList writes the list order back. Key, and TbBox if
''' wanted, must be set before the form loads, because Load calls reload and decides whether the
''' insert button shows.
''' </summary>
Public Class frmExtendedCategory

  ''' <summary>
  ''' DBNull becomes 0. Other values go through Double first, so text such as "12.0" converts. CInt
  ''' then rounds halves to even, so 2.5 gives 2. Non-numeric text throws.
  ''' </summary>
  Public Function IntNull(ByVal Val As Object) As Integer
    If Val Is DBNull.Value Then Return 0
    Return CInt(CDbl(Val))
  End Function

#Region "Variables"
  Public Key As String
  Public TbBox As TextBox
  Public TbBoxRich As RichTextBox
  ''' <summary>
  ''' True while tbText holds edits that are not yet saved. SaveItem clears it on success and sets
  ''' it on failure.
  ''' </summary>
  Private Modef As Boolean = False
  Private mvar_Name As String
  Private Property gcn_SO As ADODB.Connection
  ''' <summary>
  ''' The last tbText content within the 8000-character limit, restored when an edit goes past it.
  ''' </summary>
  Private lastAcceptedText As String
  ''' <summary>
  ''' Set once btnNew adds a row and cleared by a successful save. While it is set, a selection
  ''' change locks the list and the other buttons so the user stays on the new row.
  ''' </summary>
  Private NewItem As Boolean
#End Region

#Region "Form Events"
  Public Sub New(ByVal Name As String, ByVal gcn_SO As ADODB.Connection)
    MyBase.New()
    'I think I'd prefer to see this placed before the InitializeComponents() ;)
    InitializeComponent()
    mvar_Name = Name
    Me.gcn_SO = gcn_SO
  End Sub

  Private Sub frmExtendedCategory_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    If Modef Then
      Select Case MsgBox("You have unsaved data, would you like to save it?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Lookup Form")
        Case MsgBoxResult.Yes
          ' Closing continues only when the save succeeded, which SaveItem shows by clearing Modef.
          SaveItem()
          e.Cancel = Modef
        Case MsgBoxResult.No
          e.Cancel = False
        Case MsgBoxResult.Cancel
          e.Cancel = True
      End Select
    End If
  End Sub

  Private Sub frmExtendedCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    reload("")
    If TbBox Is Nothing Then
      btnInsert.Visible = False
    Else
      btnInsert.Visible = True
    End If
    Me.Text = mvar_Name
    lvNav.Columns(0).Text = mvar_Name
    Modef = False
  End Sub

  Private Sub lvNav_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvNav.SelectedIndexChanged
    If lvNav.SelectedItems.Count > 0 Then
      Dim m As ExtVal = lvNav.SelectedItems(0).Tag
      tbText.Text = m.Val
      ' Assigning tbText.Text above fires TextChanged, which sets Modef, so it is reset here to
      ' mark the loaded text as unchanged.
      Modef = False
      btnSave.Enabled = False
      tbText.Enabled = True
      ' Down is enabled only when the item is not last, and Up only when it is not first. With
      ' three items and index 0 selected, Down is on and Up is off.
      If lvNav.SelectedItems(0).Index < lvNav.Items.Count - 1 Then
        btnDown.Enabled = True
      Else
        btnDown.Enabled = False
      End If
      If lvNav.SelectedItems(0).Index > 0 Then
        btnUp.Enabled = True
      Else
        btnUp.Enabled = False
      End If
      btnInsert.Enabled = Not NewItem
      btnDel.Enabled = Not NewItem
      lvNav.Enabled = Not NewItem
      btnNew.Enabled = Not NewItem
      btnUp.Visible = Not NewItem
      btnDown.Visible = Not NewItem
    Else
      btnDel.Enabled = False
      btnInsert.Enabled = False
      tbText.Enabled = False
      tbText.Text = ""
    End If
  End Sub
#End Region

#Region "Buttons Events"
  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Me.Close()
  End Sub

  Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
    If lvNav.SelectedItems.Count > 0 Then
      SaveItem()
      ' SaveItem leaves Modef set on failure, so the form keeps its state and the new-item lock
      ' stays.
      If Modef Then Exit Sub
      Modef = False
      NewItem = False
      btnInsert.Enabled = Not NewItem
      btnDel.Enabled = Not NewItem
      lvNav.Enabled = Not NewItem
      btnNew.Enabled = Not NewItem
      btnUp.Visible = Not NewItem
      btnDown.Visible = Not NewItem
      ' The list is rebuilt and the edited item is selected again by its display text.
      If lvNav.SelectedItems.Count > 0 Then
        reload(lvNav.SelectedItems(0).Text)
      Else
        reload("")
      End If
    End If
  End Sub

  Sub SaveItem()
    ' A failed update shows the error and leaves Modef set, so the caller can tell it did not
    ' save.
    On Error GoTo SaveFailed
    Dim m As ExtVal = lvNav.SelectedItems(0).Tag
    Dim cmd As New ADODB.CommandClass
    cmd.ActiveConnection = gcn_SO
    cmd.Parameters.Append(cmd.CreateParameter("extended", ADODB.DataTypeEnum.adLongVarChar, ADODB.ParameterDirectionEnum.adParamInput, 2147482647, tbText.Text))
    cmd.Parameters.Append(cmd.CreateParameter("unique_id", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 15, m.ID))
    cmd.CommandText = "update CLOOKUP set extended=? where unique_id=?"
    Dim rs As ADODB.Recordset = cmd.Execute
    Modef = False
    Exit Sub
SaveFailed:
    MsgBox(Err.Description)
    Modef = True
  End Sub


  Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
    Dim rs As New ADODB.Recordset
    Try
      Dim dlg As New DescTitle
      Dim i As Integer
      dlg.ShowDialog()
      If dlg.Answere Then
        NewItem = True
        ' The ID is one above the largest unique_id in the whole table.
        i = MaxId()
        rs.Open("CLOOKUP", gcn_SO, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, ADODB.CommandTypeEnum.adCmdTable)
        rs.AddNew()
        rs("unique_id").Value = i
        ' A title longer than the column's defined size is cut to one less than that size. A size
        ' of 50 and a 60-character title give 49 characters.
        If rs("VALUE").DefinedSize < dlg.Title.Length Then dlg.Title = dlg.Title.Substring(0, rs("VALUE").DefinedSize - 1)
        rs("VALUE").Value = dlg.Title
        rs("category").Value = Key
        rs("ORDER").Value = 1
        rs.Update()
      End If
      ' This runs even when the dialog was declined. Because NewItem is already set, selecting the
      ' new row triggers the lock in lvNav_SelectedIndexChanged.
      reload(dlg.Title)
      dlg.Dispose()
    Catch ex As Exception
      MsgBox(ex.ToString)
    Finally
      ' The recordset is closed whether or not the insert succeeded.
      If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Scans every unique_id, skips blank ones, keeps the largest and adds 1. IDs "3", "10" and a
  ''' blank give 11, and an empty table gives 1. On an error it shows the message and returns 0.
  ''' </summary>
  Function MaxId() As Integer
    Try
      Dim cmd As New ADODB.CommandClass
      cmd.ActiveConnection = gcn_SO
      cmd.Parameters.Append(cmd.CreateParameter("CATEGORY", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 15, Key))
      cmd.CommandText = "select unique_id from CLOOKUP"
      Dim rs As ADODB.Recordset = cmd.Execute
      Dim i As Integer = 0
      Do While Not rs.EOF
        Dim str_id As String = Convert.ToString(rs.Fields(0).Value).Trim()
        If Not String.IsNullOrEmpty(str_id) Then
          Dim idv As Integer = IntNull(rs.Fields(0).Value)
          If idv > i Then i = idv
        End If
        rs.MoveNext()
      Loop
      rs.Close()
      i = i + 1
      Return i
    Catch ex As Exception
      MsgBox(ex.ToString)
    End Try
    Return 0
  End Function

  ''' <summary>
  ''' Stores each item's 1-based list position as its ORDER, so the order on screen persists. One
  ''' command is reused, with its parameter values swapped for each item.
  ''' </summary>
  Sub UpdateList()
    Try
      Dim itm As ListViewItem
      Dim cmd As New ADODB.CommandClass
      cmd.ActiveConnection = gcn_SO
      cmd.Parameters.Append(cmd.CreateParameter("ORDER", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, System.Reflection.Missing.Value))
      cmd.Parameters.Append(cmd.CreateParameter("UID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 5, System.Reflection.Missing.Value))
      cmd.CommandText = "update CLOOKUP set CLOOKUP.ORDER=? where unique_id=?"
      For Each itm In lvNav.Items
        Dim m As ExtVal = itm.Tag
        cmd.Parameters.Item("ORDER").Value = itm.Index + 1
        cmd.Parameters.Item("UID").Value = m.ID
        Dim rs As ADODB.Recordset = cmd.Execute
      Next
    Catch ex As Exception
      MsgBox(ex.ToString)
    End Try
  End Sub

  ''' <summary>
  ''' Each item whose text equals selectKey is selected, which raises lvNav_SelectedIndexChanged and
  ''' loads the editor.
  ''' </summary>
  Public Sub reload(ByVal selectKey As String)
    Dim arr As New ArrayList
    LoadExt(arr, Key, gcn_SO)
    lvNav.Items.Clear()
    If arr.Count > 0 Then
      For Each m As ExtVal In arr
        Dim itm As ListViewItem = lvNav.Items.Add(m.Key)
        itm.Tag = m
        If m.Key = selectKey Then lvNav.Items(itm.Index).Selected = True
      Next
    End If
  End Sub

  Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
    If lvNav.SelectedItems.Count > 0 Then
      Dim m As ExtVal = lvNav.SelectedItems(0).Tag
      Dim cmd As New ADODB.CommandClass
      Try
        cmd.ActiveConnection = gcn_SO
        cmd.Parameters.Append(cmd.CreateParameter("unique_id", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 15, m.ID))
        cmd.CommandText = "delete from CLOOKUP where unique_id=?"
        Dim rs As ADODB.Recordset = cmd.Execute
      Catch ex As Exception
        MsgBox(ex.ToString)
      End Try
      ' The list is reloaded even if the delete failed. Clearing tbText fires TextChanged, so
      ' Modef is reset afterwards.
      reload("")
      tbText.Text = ""
      Modef = False
      btnDel.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' Moves the item by cloning it, removing the original, inserting the clone one place lower and
  ''' selecting it again. The bounds rely on Down being enabled only when the item is not last. The
  ''' new order is then persisted.
  ''' </summary>
  Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
    If lvNav.SelectedItems.Count > 0 Then
      Dim i As Integer = lvNav.SelectedItems(0).Index
      Dim lvItem As ListViewItem = lvNav.SelectedItems(0).Clone
      lvNav.Items.Remove(lvNav.SelectedItems(0))
      lvNav.Items.Insert(i + 1, lvItem)
      lvNav.Items(i + 1).Selected = True
    End If
    UpdateList()
  End Sub

  Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
    If lvNav.SelectedItems.Count > 0 Then
      Dim i As Integer = lvNav.SelectedItems(0).Index
      Dim lvItem As ListViewItem = lvNav.SelectedItems(0).Clone
      lvNav.Items.Remove(lvNav.SelectedItems(0))
      lvNav.Items.Insert(i - 1, lvItem)
      lvNav.Items(i - 1).Selected = True
    End If
    UpdateList()
  End Sub

  ''' <summary>
  ''' Appends the selected item's text to the caller's TbBox, with a line break before and after.
  ''' The button is shown only when TbBox was set.
  ''' </summary>
  Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
    If lvNav.SelectedItems.Count > 0 Then
      Dim m As ExtVal = lvNav.SelectedItems(0).Tag
      TbBox.Text &= vbCrLf & m.Val & vbCrLf
    End If
  End Sub
#End Region

#Region "RichTextBox Events"
  Private Sub tbText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbText.TextChanged
    Modef = True
    ' An edit that reaches 8001 characters is undone. Reassigning Text fires this handler again,
    ' this time under the limit.
    If tbText.TextLength < 8001 Then
      lastAcceptedText = tbText.Text
    Else
      tbText.Text = lastAcceptedText

      MsgBox("Only 8000 Characters Allowed")
    End If
  End Sub

  Private Sub tbText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbText.KeyPress
    ' Save is enabled by keystrokes rather than by TextChanged, so text set from code does not
    ' enable it.
    btnSave.Enabled = True
  End Sub

  Private Sub tbText_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbText.Validating
    ' The prompt is skipped for a new item. A Yes answer takes the save-button path, and focus
    ' stays in the editor if the save failed.
    If Modef AndAlso Not NewItem Then
      Select Case MsgBox("You have unsaved data, would you like to save it?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Lookup Form Validating")
        Case MsgBoxResult.Yes
          btnSave_Click(Nothing, Nothing)
          e.Cancel = Modef
        Case MsgBoxResult.No
          e.Cancel = False
        Case MsgBoxResult.Cancel
          e.Cancel = True
      End Select
    End If
  End Sub

  ''' <summary>
  ''' Reads the default value of HKCR\HTTP\shell\open\command, lowercases it and strips the quotes.
  ''' If it does not end in "exe", everything after the last ".exe" is cut. For example,
  ''' "c:\b\x.exe" -- "%1" becomes c:\b\x.exe -- %1 and then c:\b\x.exe.
  ''' </summary>
  Friend Function GetDefaultBrowser() As String
    Dim defBrowser As String = String.Empty
    Dim browserKey As Microsoft.Win32.RegistryKey = Nothing
    Try
      browserKey = My.Computer.Registry.ClassesRoot.OpenSubKey("HTTP\shell\open\command", False)
      defBrowser = browserKey.GetValue(Nothing).ToString().ToLower().Replace(ControlChars.Quote, "")
      If Not defBrowser.EndsWith("exe") Then
        defBrowser = defBrowser.Substring(0, defBrowser.LastIndexOf(".exe") + 4)
      End If
    Finally
      If browserKey IsNot Nothing Then
        browserKey.Close()
      End If
    End Try
    Return defBrowser
  End Function

  Private Sub tbText_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles tbText.LinkClicked
    ' The clicked link text is passed as the browser's argument.
    Process.Start(GetDefaultBrowser, e.LinkText)
  End Sub
#End Region

End Class
