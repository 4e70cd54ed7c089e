' Wires a ComboBox to a category lookup in one of two modes, chosen by whether a SegmentControl is
' passed to the module-level Init. Without one, the box is filled from line-feed-separated text
' from the manager application's lookups object, and F2 opens that object's picker and then
' reloads the list. With one, the box is bound to ExtVal rows read from CLOOKUP by LoadExt, behind
' a placeholder first entry; picking a row appends its Val to the target RichTextBox, and F2 opens
' frmExtendedCategory before reloading. Each CategoryControl stores itself in its ComboBox's Tag,
' and the handlers read it back from there.
Imports ADODB
Public Module CategoryController
    Public Class SegmentControl
        Property targetRT As RichTextBox
        Property callingForm As Form

        Public Sub New(ByVal targetRT As RichTextBox, ByVal callingForm As Form)
            Me.targetRT = targetRT
            Me.callingForm = callingForm
        End Sub
    End Class

    Public Class LookupInfo
        Property category As String
        Property scope As String
        Property includeExtended As Boolean
        Property columnName As String
        Public Sub New(ByVal category As String, ByVal scope As String, ByVal includeExtended As Boolean, ByVal columnName As String)
            Me.category = category
            Me.scope = scope
            Me.includeExtended = includeExtended
            Me.columnName = columnName
        End Sub
    End Class

    ''' <summary>
    ''' Holds the settings for one ComboBox; it stays reachable only through that ComboBox's Tag and
    ''' the handlers attached to its events.
    ''' </summary>
    Private Class CategoryControl
        Property segmentControl As SegmentControl
        Property lookupInfo As LookupInfo
        Property comboBox As ComboBox
        Property gcn_SO As Connection
        Property g_ManagerApplication As Object
        Public Sub New(ByVal comboBox As ComboBox, ByVal lookupInfo As LookupInfo, ByVal gcn_SO As Connection, ByVal g_ManagerApplication As Object, Optional ByVal segmentControl As SegmentControl = Nothing)
            Me.comboBox = comboBox
            Me.lookupInfo = lookupInfo
            Me.segmentControl = segmentControl
            Me.gcn_SO = gcn_SO
            Me.g_ManagerApplication = g_ManagerApplication
        End Sub

        Sub Init()
            InitComboBoxControl()
        End Sub

        ''' <summary>
        ''' Rebuilds the whole list and rebinds it, so each call replaces the previous DataSource;
        ''' the placeholder at index 0 is the entry that the selection handler skips.
        ''' </summary>
        Private Sub LoadExtendedCategoryList()
            Dim AL As New ArrayList()
            AL.Add(New ExtVal("Select a segment to add", "", -1))
            LoadExt(AL, lookupInfo.category, gcn_SO)
            comboBox.DataSource = AL
            comboBox.ValueMember = "Val"
            comboBox.DisplayMember = "Key"
        End Sub

        Private Sub InitComboBoxControl()
            ' Set before any handler is attached, because every handler casts Tag back to
            ' CategoryControl.
            comboBox.Tag = Me
            If segmentControl Is Nothing Then
                Dim list As String = g_ManagerApplication.lookups().getValuesList(lookupInfo.category, lookupInfo.scope, lookupInfo.includeExtended)
                ' Splits on line feed only, so a trailing line feed in the list adds an empty
                ' item.
                Dim lines As String() = list.Split(New Char() {vbLf})
                For Each line As String In lines
                    comboBox.Items.Add(line)
                Next
                AddHandler comboBox.KeyUp, AddressOf ComboBox_KeyUp
            Else
                LoadExtendedCategoryList()
                AddHandler comboBox.KeyUp, AddressOf ExtendedComboBox_KeyUp
                AddHandler comboBox.SelectedIndexChanged, AddressOf extendedComboBox_SelectedIndexChanged
            End If
        End Sub


        Private Sub ExtendedComboBox_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
            If (e.KeyCode = Keys.F2) Then
                Dim cb As ComboBox = CType(sender, ComboBox)
                Dim cc As CategoryControl = CType(cb.Tag, CategoryControl)

                Dim f = New frmExtendedCategory(cc.lookupInfo.columnName, gcn_SO)
                f.Key = cc.lookupInfo.category
                f.TbBoxRich = cc.segmentControl.targetRT
                f.ShowDialog()
                f.Dispose()
                LoadExtendedCategoryList()
            End If
        End Sub

        Private Sub ComboBox_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
            If (e.KeyCode = Keys.F2) Then
                Dim cb As ComboBox = CType(sender, ComboBox)
                Dim cc As CategoryControl = CType(cb.Tag, CategoryControl)
                ' A Nothing or empty result leaves the typed text unchanged, but the item list is
                ' reloaded either way so that edits made in the picker show up.
                Dim val As String = g_ManagerApplication.lookups().UserSelect(cc.lookupInfo.category, cc.lookupInfo.scope, "", cc.lookupInfo.includeExtended, cc.lookupInfo.columnName)
                If (Not val Is Nothing AndAlso val <> "") Then
                    cb.Text = val
                End If
                Dim list As String = g_ManagerApplication.lookups().getValuesList(cc.lookupInfo.category, cc.lookupInfo.scope, cc.lookupInfo.includeExtended)
                Dim lines As String() = list.Split(New Char() {vbLf})
                cb.Items.Clear()
                For Each line As String In lines
                    cb.Items.Add(line)
                Next
            End If
        End Sub

        Private Sub extendedComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim cb As ComboBox = CType(sender, ComboBox)
            Dim cc As CategoryControl = CType(cb.Tag, CategoryControl)
            ' Index 0 is the placeholder. Resetting the index to 0 below raises this event again,
            ' and this check stops that second call from appending anything.
            If cb.SelectedIndex > 0 Then
                Dim val As ExtVal = cc.comboBox.SelectedItem
                If Not val Is Nothing Then
                    ' Appends the row's EXTENDED text, not its displayed VALUE, followed by a
                    ' newline.
                    cc.segmentControl.targetRT.Text = cc.segmentControl.targetRT.Text & val.Val & Environment.NewLine
                    cc.segmentControl.targetRT.SelectionStart = cc.segmentControl.targetRT.TextLength + 1
                    cc.segmentControl.targetRT.ScrollToCaret()
                End If
                cb.SelectedIndex = 0
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Adds one ExtVal per CLOOKUP row of the given category, in ORDER sequence, mapping VALUE to
    ''' Key, EXTENDED to Val and unique_id to ID. Rows already in AL stay in front, and the key is
    ''' sent as a 15-character fixed-length parameter.
    ''' </summary>
    Public Sub LoadExt(ByRef AL As ArrayList, ByVal Key As String, gcn_SO As Connection)
        Dim rsX As Recordset = Nothing
        Dim cmd As New Command
        Dim ee As Exception
        Try
            cmd.ActiveConnection = gcn_SO
            cmd.Parameters.Append(cmd.CreateParameter("CATEGORY", DataTypeEnum.adChar, ParameterDirectionEnum.adParamInput, 15, Key))
            cmd.CommandText = "select * from CLOOKUP where CATEGORY=? order by ORDER"
            rsX = cmd.Execute

            Do Until rsX.EOF
                AL.Add(New ExtVal(StrNull(rsX.Fields("VALUE").Value, ""), StrNull(rsX.Fields("EXTENDED").Value, ""), StrNull(rsX.Fields("unique_id").Value, "")))
                rsX.MoveNext()
            Loop
        Catch ee
        Finally
            If rsX IsNot Nothing AndAlso rsX.State = ObjectStateEnum.adStateOpen Then rsX.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Turns a field into a trimmed string. For example, DBNull gives defVal, "  ab " gives "ab",
    ''' and an all-space value also gives defVal.
    ''' </summary>
    Public Function StrNull(ByVal Val As Object, Optional ByVal defVal As String = "") As String
        If (Val Is System.DBNull.Value) Then
            Return defVal
        Else
            Dim x As String = CStr(Val).Trim()
            Return If(String.IsNullOrEmpty(x), defVal, x)
        End If
    End Function

    ''' <summary>
    ''' Call once per ComboBox, because a second call on the same box attaches its handlers again.
    ''' </summary>
    Sub Init(ByVal comboBox As ComboBox, ByVal lookupInfo As LookupInfo, ByVal gcn_SO As Connection, ByVal g_ManagerApplication As Object, Optional ByVal segmentControl As SegmentControl = Nothing)
        Dim cc As New CategoryControl(comboBox, lookupInfo, gcn_SO, g_ManagerApplication, segmentControl)
        cc.Init()
    End Sub
End Module
