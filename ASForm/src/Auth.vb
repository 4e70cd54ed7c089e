''' <summary>
''' Decides whether a document type may be opened by asking the manager application's system utility
''' about an add-in and feature pair, with ASDIAGRAM mapped to a different feature.
''' </summary>
Module Auth

    Public Function isAuthorized(docType As String) As Boolean
        Try
            Dim addInID As Integer = 2
            Dim featureID As Integer = 11

            ' Feature 13 applies to ASDIAGRAM; every other document type checks feature 11.
            Select Case docType

                Case "ASDIAGRAM"
                    addInID = 2
                    featureID = 13


            End Select
            Return g_ManagerApplication.SystemUtility.isAddinAuthorized(addInID, featureID)
        Catch ex As Exception
            ' Any exception from the check is reported to the user, titled with the document type,
            ' and then treated as not authorized.
            MsgBox("Please update your Second Opinion Professional installation with the Second Opinion Profession Upgrade Wizard.", MsgBoxStyle.Exclamation, docType)
            Return False
        End Try

    End Function

End Module
