''' <summary>
''' Holds a document's id, description and type; the constructor sets those three and leaves
''' AbsLocation unset.
''' </summary>
Class Document

    Public AbsLocation As String

    Public Descript As String
    Public Doc_id As String
    Public Type As String

    Sub New(ByVal DocID As String, ByVal Description As String, ByVal Doc_type As String)
        Doc_id = DocID
        Descript = Description
        Type = Doc_type
    End Sub


End Class
