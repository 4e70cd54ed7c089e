Imports System
Imports System.AppDomain
Imports ADODB
Imports CategoryController
Imports CategoryController.Category
Imports System.Deployment.Application
Imports System.Drawing.Printing
Imports SOAnnotationChart.Patient_Chart
Imports Newtonsoft.Json
Imports System.IO
Imports SOAnnotationChart
Imports System.Drawing
Imports System.Drawing.Rectangle
Imports SOAnnotationChart.AnnotationList
Imports System.Drawing.Point
Imports ASForm.Patient_Chart
Imports System.Configuration.ConfigurationManager

Partial Public Class frmASGenHRA
    Inherits System.Windows.Forms.Form

#Region "Image Handling"

  ''' <summary>
  ''' The image is disposed on every path, including when no folder is open or the user answers No,
  ''' so callers must not use it after this call.
  ''' </summary>
  Public Sub AddNewImage(ByVal image As Image)
    If (g_ManagerApplication.AllFolders.Folder.IsOpen) Then
      Dim result = MessageBox.Show("Save Summary Image?", "Summary Image", MessageBoxButtons.YesNo)
      If result = DialogResult.Yes Then
        Dim TargetFolder As Object
        TargetFolder = g_ManagerApplication.AllFolders.Folder
        Dim NewImage As Object
        NewImage = TargetFolder.Documents.Add("", "IMAGE", "", "")
        Dim ImageName As String = ""
        ' Repeats until no .jpg with this name exists, so an existing file is never overwritten;
        ' the name includes the current millisecond, so a later pass can produce a new name.
        Do
          Dim datenow As Long
          Dim dateHex As String
          Dim strdate As Date = Now
          datenow = Format(strdate, "yymmdd")
          dateHex = Hex(datenow) & Hex(CLng(Replace(Date.Now.Millisecond, ".", "")))

          ImageName = NewImage.abslocation & dateHex
        Loop Until File.Exists(ImageName & ".jpg") = False

        image.Save(ImageName & ".jpg")
        NewImage.source = "ASGENHRA Doc ID: " & Key
        NewImage.Type = "IMAGE"
        Dim FR As New FileInfo(ImageName & ".jpg")
        ' Location stores only the file name, without its directory.
        NewImage.Location = FR.Name
        NewImage.Descript = "Summary Image"
        NewImage.Flush()
      End If
    End If
    image.Dispose()
  End Sub

  ''' <summary>
  ''' Returns the chunk size, which is 100 while at least 100 characters remain past i and otherwise
  ''' the remainder; e.g. length 250 and i 200 give 50.
  ''' </summary>
  Private Function determineIncrementAmount(i As Integer, stringLength As Integer)
    If stringLength - i > 100 Then
      Return 100
    Else
      Return stringLength - i
    End If

  End Function

#End Region

End Class
