' Example: the lesion history review (frmReviewLesionHistory) as a form of the larger program would
' start it; nothing in the add-in does. With the host's folder open and SoManager joined to the host
' (SetCallback), it builds the review over the folder's newest ASFORM/ASFORM1 document, hands it an
' empty list for the lesions found again, shows it, and prints that list when the review closes.
'   LesionHistoryExample <database folder> <documents folder> <folder id> [doc_id of the current visit]
Module LesionHistoryExample
    <STAThread>
    Sub Main(ByVal args As String())
        Dim app As New Host.ManagerApplication(args(0), args(1))
        app.OpenFolder(args(2), args(2))
        Dim addIn As New ASForm.SoManager
        addIn.SetCallback(New Host.ManagerEvents, app)

        Dim review As New ASForm.frmReviewLesionHistory
        If Not review.buildLesionHistoryChart(If(args.Length > 3, args(3), "")) Then
            Console.WriteLine("No ASFORM or ASFORM1 document with lesions in folder " & args(2))
            Return
        End If
        review.setCurrentLesionList(New SOAnnotationChart.AnnotationList)
        Windows.Forms.Application.Run(review)

        For Each lesion In review.currentLesionList.MarkerAnnotations
            Console.WriteLine("Lesion " & lesion.Text & " still present: " & lesion.MarkerAnnotation.Descriptors.Descriptors)
        Next
        For Each biopsy In review.currentLesionList.BiopsyAnnotations
            Console.WriteLine("Biopsy " & biopsy.Text & " of lesion " & biopsy.Tag & ": " & biopsy.BiopsyAnnotation.Descriptors.Descriptors)
        Next
    End Sub
End Module
