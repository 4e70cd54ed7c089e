' Saves a caller-supplied picture as a JPEG document in the currently open folder, after the user
' confirms, and holds a helper that caps a step size at 100. The image is disposed on every path,
' so the caller hands over ownership.
Partial Public Class frmASFORMIVTFTA
    Inherits Form

#Region "FUNCTIONS"
    Private Function determineIncrementAmount(ByVal i As Integer, ByVal stringLength As Integer)
        ' Returns the smaller of 100 and the remaining length, e.g. length 250 at i = 200 gives
        ' 50.
        If stringLength - i > 100 Then
            determineIncrementAmount = 100
        Else
            determineIncrementAmount = stringLength - i
        End If
    End Function
#End Region

#Region "SUBROUTINES"

    Public Sub AddNewImage(ByVal image As Drawing.Image) 'Add a summary image, for all folders when one of the folders is open

        If g_ManagerApplication.AllFolders.Folder.IsOpen Then
            Dim result As DialogResult = MessageBox.Show("Save Summary Image?", "Summary Image", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                Dim ImageFolder As Object = g_ManagerApplication.AllFolders.Folder
                Dim ImageDocument As Object = ImageFolder.Documents.Add("", "IMAGE", "", "")
                Dim CurrentDate As DateTime
                Dim FileName As String = ""
                Dim ImageFileNumber As Long
                Dim ImageFileHEX As String
                ' Builds the name from the date's hex value plus the current millisecond in hex,
                ' retrying until no such .jpg exists.
                Do
                    CurrentDate = Now
                    ImageFileNumber = CLng(Format(CurrentDate, "yyMMdd"))
                    ImageFileHEX = Hex(ImageFileNumber) & Hex(Date.Now.Millisecond)
                    FileName = ImageDocument.abslocation & ImageFileHEX
                Loop While System.IO.File.Exists(FileName & ".jpg")
                image.Save(FileName & ".jpg", Imaging.ImageFormat.Jpeg)
                ImageDocument.source = "ASFORMIVTFTA Doc ID: " & Key
                ImageDocument.Type = "IMAGE"

                Dim fi As New System.IO.FileInfo(FileName & ".jpg")

                ' Stores only the bare file name, not the full path.
                ImageDocument.Location = fi.Name
                ImageDocument.Descript = "Summary Image"

                ImageDocument.Flush()
            End If
        End If

        ' Runs even when the user declines or no folder is open.
        image.Dispose()
    End Sub
#End Region

End Class
