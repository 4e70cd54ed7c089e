' Asks the user to confirm, then saves the image as a JPEG file for a new IMAGE document in the
' open folder, and fills in and flushes that document's fields. The image is disposed in every
' case.
Imports System.IO

Partial Public Class frmASFORMIVATA
    Inherits Form

    ''' <summary>
    ''' Gives 100, or the characters left when fewer than 100 remain; for i=250 and length 300 it
    ''' gives 50.
    ''' </summary>
    Private Function determineIncrementAmount(ByVal i As Int32, ByVal stringLength As Int32)
        If stringLength - i > 100 Then
            Return 100
        Else
            Return stringLength - i
        End If
    End Function

    Public Sub AddNewImage(ByVal image As System.Drawing.Image)
        Dim result As DialogResult
        If CBool(mdlMain.g_ManagerApplication.AllFolders.Folder.IsOpen) Then
            result = MessageBox.Show("Save Summary Image?", "Summary Image", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then

                Dim objFolder As Object
                Dim objDocument As Object
                Dim objFile As FileInfo

                Dim dateNumber As Long
                Dim docName As String
                Dim strPath As String

                objFolder = mdlMain.g_ManagerApplication.AllFolders.Folder
                objDocument = objFolder.Documents.Add("", "IMAGE", "", "")
                strPath = ""
                ' Repeats until no .jpg of that name exists; the name changes only when the
                ' millisecond does.
                Do
                    Dim dat = DateAndTime.Now
                    dateNumber = Format(dat, "yyMMdd")
                    docName = Hex(dateNumber) & Hex(DateTime.Now.Millisecond)
                    strPath = objDocument.abslocation & docName
                Loop While IO.File.Exists(strPath & ".jpg")
                image.Save(strPath & ".jpg", Imaging.ImageFormat.Jpeg)
                objDocument.source = "ASFORMIVATA Doc ID: " & Key
                objDocument.Type = "IMAGE"
                objFile = New FileInfo(strPath & ".jpg")
                ' Location stores only the file name, without the folder path.
                objDocument.Location = objFile.Name
                objDocument.Descript = "Summary Image"
                objDocument.Flush()
            End If
        End If
        ' Runs whether or not the image was saved, so callers must not use the image afterwards.
        image.Dispose()
    End Sub

End Class
