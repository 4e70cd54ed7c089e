Public Class CategoryControllerTests

    ' A database folder made from the schema files, with two segments of ASFORM.ExProced stored out of
    ' list order and one of another category.
    Private ReadOnly dbFile As String
    Private ReadOnly cn As New ADODB.Connection()

    Public Sub New()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        dbFile = dir & "/database.db"
        Dim here As String = Path.GetDirectoryName(GetType(CategoryControllerTests).Assembly.Location)
        Sql(File.ReadAllText(here & "/HostSchema.sql") & File.ReadAllText(here & "/ASForm.sql") &
            "INSERT INTO CLOOKUP (unique_id, category, value, extended, ""ORDER"") VALUES " &
            "('1', 'ASFORM.ExProced', 'Anoscopy', 'Anoscopy performed.', 2), ('2', 'ASFORM.ExProced', 'Biopsy', 'Biopsy taken.', 1), ('3', 'ASFORM.ClinImp', 'Normal', 'No lesions.', 1);")
        cn.Open("Driver={Microsoft Visual FoxPro Driver};UID=;PWD=;SourceDB=" & dir & ";SourceType=DBF;Exclusive=No;BackgroundFetch=Yes;Collate=Machine;Null=No;Deleted=No;", "", "")
    End Sub

    Private Function Sql(ByVal text As String) As Object
        Using c As New SqliteConnection("Data Source=" & dbFile)
            c.Open()
            Using cmd As SqliteCommand = c.CreateCommand()
                cmd.CommandText = text
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Shared Function Listed(ByVal combo As ComboBox) As String
        Return String.Join("|", combo.Items.Cast(Of Object).Select(Function(i) If(TypeOf i Is ExtVal, DirectCast(i, ExtVal).Key, i.ToString())))
    End Function

    ' What a key released in the combo box does (the controller's KeyUp handlers).
    Private Shared Sub PressF2(ByVal combo As ComboBox)
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(combo, {New KeyEventArgs(Keys.F2)})
    End Sub

    ' Acts on the first open form of type T once a modal dialog's message loop runs.
    Private Shared Sub WhenOpen(Of T As Form)(ByVal act As Action(Of T))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                   If f IsNot Nothing AndAlso f.Visible Then
                                       timer.Stop()
                                       act(f)
                                   End If
                               End Sub
        timer.Start()
    End Sub

    Private Shared Sub Click(ByVal f As Form, ByVal name As String)
        CType(f.Controls(name), Button).PerformClick()
    End Sub

    ' Segment mode lists the category's CLOOKUP rows by ORDER behind the placeholder; a pick appends
    ' the segment's text to the target box and returns to the placeholder.
    <Fact>
    Public Sub SegmentListAndPick()
        Using form As New Form(), combo As New ComboBox(), target As New RichTextBox()
            form.Controls.AddRange({combo, target})
            form.Show()
            Init(combo, New LookupInfo("ASFORM.ExProced", "", False, "Procedure"), cn, Nothing, New SegmentControl(target, form))
            Assert.Equal("Select a segment to add|Biopsy|Anoscopy", Listed(combo))

            combo.SelectedIndex = 2
            combo.SelectedIndex = 1
            Assert.Equal("Anoscopy performed." & Environment.NewLine & "Biopsy taken." & Environment.NewLine, target.Text)
            Assert.Equal(0, combo.SelectedIndex)
        End Using
    End Sub

    ' F2 opens the editor; New asks a title (cut to the VALUE column's size less one), stores the row
    ' with the next id over all categories and ORDER 1, and the combo shows it once the editor closes.
    <Fact>
    Public Sub F2EditorNewEntryJoinsTheList()
        Using form As New Form(), combo As New ComboBox(), target As New RichTextBox()
            form.Controls.AddRange({combo, target})
            form.Show()
            Init(combo, New LookupInfo("ASFORM.ExProced", "", False, "Procedure"), cn, Nothing, New SegmentControl(target, form))
            Dim title As String = New String("x"c, 60)
            WhenOpen(Of Global.CategoryController.frmExtendedCategory)(
                Sub(editor)
                    WhenOpen(Of Global.CategoryController.DescTitle)(Sub(dlg)
                                                                  dlg.Title = title
                                                                  Click(dlg, "btnOK")
                                                              End Sub)
                    Click(editor, "btnNew")
                    Click(editor, "btnOK")
                End Sub)
            PressF2(combo)

            Assert.Equal("Select a segment to add|Biopsy|" & title.Substring(0, 49) & "|Anoscopy", Listed(combo))
            Assert.Equal("4 ASFORM.ExProced 1", Sql("SELECT unique_id || ' ' || category || ' ' || ""ORDER"" FROM CLOOKUP WHERE length(value) = 49"))
        End Using
    End Sub

    ' Down and Up rewrite ORDER as the list positions 1..n; Save writes the edited text; Delete removes
    ' the row.
    <Fact>
    Public Sub EditorMoveSaveDelete()
        Using editor As New Global.CategoryController.frmExtendedCategory("Procedure", cn) With {.Key = "ASFORM.ExProced"}
            editor.Show()
            Dim list As ListView = editor.Controls("lvNav")
            Dim order As String = "SELECT group_concat(value || ' ' || ""ORDER"") FROM (SELECT * FROM CLOOKUP WHERE category = 'ASFORM.ExProced' ORDER BY ""ORDER"")"
            list.Items(0).Selected = True
            Click(editor, "btnDown")
            Assert.Equal("Anoscopy 1,Biopsy 2", Sql(order))
            Click(editor, "btnUp")
            Assert.Equal("Biopsy 1,Anoscopy 2", Sql(order))

            editor.Controls("tbText").Text = "Biopsy of two sites."
            editor.Controls("btnSave").Enabled = True
            Click(editor, "btnSave")
            Assert.Equal("Biopsy of two sites.", Sql("SELECT extended FROM CLOOKUP WHERE unique_id = '2'"))

            list.Items(1).Selected = True
            Click(editor, "btnDel")
            Assert.Equal("Biopsy", String.Join("|", list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
            Assert.Equal(0L, Sql("SELECT count(*) FROM CLOOKUP WHERE unique_id = '1'"))
        End Using
    End Sub

    ' Without a SegmentControl the list comes from the host's lookups, one item a line; F2 puts the
    ' host's choice in the box and refills the list without doubling it.
    <Fact>
    Public Sub HostLookupsWithoutSegmentControl()
        Using form As New Form(), combo As New ComboBox()
            form.Controls.Add(combo)
            form.Show()
            Dim host As New Host()
            Init(combo, New LookupInfo("ASFORM.Examiner", "", False, "Examiner"), cn, host)
            Assert.Equal("Dr A|Dr B", Listed(combo))

            host.Values = "Dr A" & vbLf & "Dr B" & vbLf & "Dr C"
            PressF2(combo)
            Assert.Equal("Dr C", combo.Text)
            Assert.Equal("Dr A|Dr B|Dr C", Listed(combo))
            Assert.Equal("ASFORM.Examiner||False|Examiner", host.Asked)
        End Using
    End Sub

    ' Stands for the host application: its lookups() service, called late-bound.
    Public Class Host
        Public Values As String = "Dr A" & vbLf & "Dr B"
        Public Asked As String

        Public Function lookups() As Host
            Return Me
        End Function

        Public Function getValuesList(ByVal category As String, ByVal scope As String, ByVal includeExtended As Boolean) As String
            Return Values
        End Function

        Public Function UserSelect(ByVal category As String, ByVal scope As String, ByVal value As String, ByVal includeExtended As Boolean, ByVal caption As String) As String
            Asked = String.Join("|", category, scope, includeExtended, caption)
            Return "Dr C"
        End Function
    End Class

End Class
