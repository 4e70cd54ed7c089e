''' <summary>
''' Asks for the title of a new lookup entry. Answere is True once the user confirms with OK, and Title
''' holds the text typed.
''' </summary>
Public Class DescTitle
    Public Answere As Boolean

    Public Property Title As String
        Get
            Return txtTitle.Text
        End Get
        Set(ByVal value As String)
            txtTitle.Text = value
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Answere = True
    End Sub
End Class
