' Example start of the CategoryController library: a form with one combo in segment mode over the CLOOKUP
' rows of category ASFORM.ExProced in the database folder given on the command line. Picking a segment
' appends its text to the box below; F2 in the combo opens the segment editor.
Module Program
    <STAThread>
    Sub Main(ByVal args As String())
        Dim cn As New ADODB.Connection()
        cn.Open("Driver={Microsoft Visual FoxPro Driver};UID=;PWD=;SourceDB=" & args(0) & ";SourceType=DBF;Exclusive=No;BackgroundFetch=Yes;Collate=Machine;Null=No;Deleted=No;", "", "")
        Dim form As New Form With {.Text = "Procedure segments (F2 edits them)", .ClientSize = New Size(420, 260)}
        Dim combo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(10, 10), .Width = 400}
        Dim text As New RichTextBox With {.Location = New Point(10, 40), .Size = New Size(400, 210)}
        form.Controls.AddRange({combo, text})
        AddHandler form.Load, Sub() CategoryController.CategoryController.Init(combo, New CategoryController.CategoryController.LookupInfo("ASFORM.ExProced", "", False, "Procedure"), cn, Nothing, New CategoryController.CategoryController.SegmentControl(text, form))
        Application.Run(form)
    End Sub
End Module
