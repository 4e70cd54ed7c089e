''' <summary>
''' The folder's lesion sets, newest first (ListBox1, filled on Load); choosing one shows that
''' document's annotations on its diagram in SoAnnotationChartControl1.
''' </summary>
Public Class frmAnnManager
    Inherits Form

    ''' <summary>
    ''' Items are added in the same order as lesionSets, so an item's index is also its lesion set's
    ''' index.
    ''' </summary>
    Friend WithEvents ListBox1 As New ListBox With {.Dock = DockStyle.Left, .Width = 220}
    Friend WithEvents SoAnnotationChartControl1 As New SOAnnotationChartControl.SOAnnotationChartControl With {.Dock = DockStyle.Fill}
    Private lesionSets As New List(Of AllAnnotationsDAL.LesionSet)

    Public Sub New()
        Text = "Ann Manager"
        ClientSize = New Size(900, 600)
        ' The fill control is added before the left-docked list, so docking lays out the list
        ' first and the chart takes the remaining space.
        Controls.Add(SoAnnotationChartControl1)
        Controls.Add(ListBox1)
    End Sub

    Private Sub frmAnnManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SoAnnotationChartControl1.g_ManagerApplication = g_ManagerApplication
        lesionSets = AllAnnotationsDAL.getAllLesionSets()
        For Each lesionSet In lesionSets
            ListBox1.Items.Add(lesionSet.display)
        Next
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim lesionSet As AllAnnotationsDAL.LesionSet = lesionSets(ListBox1.SelectedIndex)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = gcn_SO
        ' doc_id is bound as a 24-character adChar parameter, while the table name from doctype is
        ' joined into the command text.
        cmd.Parameters.Append(cmd.CreateParameter("DOC_ID", ADODB.DataTypeEnum.adChar, ADODB.ParameterDirectionEnum.adParamInput, 24, lesionSet.values.doc_id))
        cmd.CommandText = "select * from " & lesionSet.values.doctype & " where DOC_ID=?"
        Dim rs As ADODB.Recordset = cmd.Execute
        If Not rs.EOF Then
            ' A blank or null idiagram loads diagram 3.
            SoAnnotationChartControl1.setDiagrams(New SOAnnotationChartControl.SOAnnotationChartControl.SOANNOptions, CInt(StrNull(rs.Fields("idiagram").Value, "3")))
            ' A column still holding inline JSON is moved into a file and the column is rewritten,
            ' so viewing a document here can write to the database.
            SoAnnotationChartControl1.setSerializedAnnotations(LoadAndFixAnnotationsFromDBToFile(rs, lesionSet.values.doctype, lesionSet.values.doc_id, "annotation").JSONAnnotations, False, False)
        End If
    End Sub
End Class
