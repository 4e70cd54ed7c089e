' Saves a supplied image as a JPEG summary document in the open folder once the user confirms. It
' creates a folder document, derives a hex file name not already used in that document's location,
' writes the file and records its metadata. A small helper computes a step length capped at 100.
Imports System.IO
Imports ASForm.mdlMain
Imports Newtonsoft.Json

Partial Public Class frmASFORMFVMA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 100 while more than 100 characters remain after position i, else the remainder; for
    ''' example, i=250 with length 300 gives 50.
    ''' </summary>
    Private Function determineIncrementAmount(ByVal i As Integer, ByVal stringLength As Integer)
        If (stringLength - i) > 100 Then
            determineIncrementAmount = 100
        Else : determineIncrementAmount = stringLength - i
        End If
    End Function

    Public Sub AddNewImage(ByVal image As System.Drawing.Image)

        'Now Save as Summary Report
        If g_ManagerApplication.AllFolders.Folder.IsOpen Then


            Dim MsgAnswer As System.Windows.Forms.DialogResult
            MsgAnswer = MessageBox.Show("Save Summary Image?", "Summary Image", MessageBoxButtons.YesNo)
            If MsgAnswer = System.Windows.Forms.DialogResult.Yes Then

                Dim CurrentFolder = g_ManagerApplication.AllFolders.Folder
                ' The document is created first because its abslocation supplies the directory for
                ' the file path.
                Dim NewDocument = CurrentFolder.Documents.Add("", "IMAGE", "", "")


                'BUILD DOCUMENT NAME AND LOCATION
                Dim path As String = ""
                Dim AccessionID As Long
                Dim sHexAccessionID As String
                Dim fileExists As Boolean = False
                Do

                    'name
                    Dim CurrentDateTime As Date = Now
                    ' The name is hex of the yyMMdd number followed by hex of the current
                    ' millisecond; on a clash the loop repeats, producing a new name once the
                    ' millisecond changes.
                    AccessionID = Format(CurrentDateTime, "yyMMdd")
                    sHexAccessionID = Hex(AccessionID)
                    sHexAccessionID &= Hex(DateTime.Now.Millisecond)

                    'location
                    path = NewDocument.abslocation & sHexAccessionID


                    ' Does this name exist already?
                    fileExists = (System.IO.File.Exists(path & ".jpg"))
                Loop Until fileExists = False

                image.Save(path & ".jpg", Imaging.ImageFormat.Jpeg)
                NewDocument.source = "ASFORMFVMA Doc ID: " & Key
                NewDocument.Type = "IMAGE"

                Dim JPG As New System.IO.FileInfo(path & ".jpg")
                ' Only the file name is stored, without the directory.
                NewDocument.Location = JPG.Name
                NewDocument.Descript = "Summary Image"
                NewDocument.Flush()

            End If
        End If

        ' The image is disposed on every path, even when no folder is open or the user declines,
        ' so callers must not reuse it.
        image.Dispose()
    End Sub

End Class
