' Asks the Windows shell for a known folder by its GUID and returns it joined with a fixed
' subfolder, or an empty string when the call fails.
Imports System.Runtime.InteropServices
Imports System.IO

Module PathGetter
    Private ReadOnly FOLDERID_Public As New Guid("DFDF76A2-C82A-4D63-906A-5644AC457385")

    <DllImport("shell32.dll")> _
    Private Function SHGetKnownFolderPath(ByRef rfid As Guid, ByVal dwFlags As UInteger, ByVal hToken As IntPtr, ByRef pszPath As IntPtr) As Integer
    End Function

    <DllImport("ole32.dll")> _
    Private Sub CoTaskMemFree(ByVal pv As IntPtr)
    End Sub

    Public Function GetPublicUserDirectory()
        Dim PublicUserDirectory As String = ""

        Dim pszPath As IntPtr = IntPtr.Zero
        Try
            ' An hr of 0 is S_OK; the shell allocates the returned string with the COM task
            ' allocator.
            Dim hr As Integer = SHGetKnownFolderPath(FOLDERID_Public, 0, IntPtr.Zero, pszPath)

            If hr = 0 Then
                Dim publicUserFolder As String = Marshal.PtrToStringUni(pszPath)
                PublicUserDirectory = Path.Combine(publicUserFolder, "Second Opinion")
            Else
                Console.WriteLine("Failed to get the path. Error code: " & hr)
            End If
        Finally
            ' The string is freed whenever a pointer came back, even if the conversion above
            ' throws.
            If Not pszPath = IntPtr.Zero Then
                CoTaskMemFree(pszPath)
            End If
        End Try

        Return PublicUserDirectory
    End Function
End Module
