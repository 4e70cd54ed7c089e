''' <summary>
''' Holds a document, an action and a parameter string so that a later Open_Document call passes all
''' three to OpenDocument, while ListValue stores a command and three untyped parameters.
''' </summary>
Public Class clsUtil
    ''' <summary>
    ''' This field has no declared type, so it is Object. Set it, action and params before calling
    ''' Open_Document.
    ''' </summary>
    Public Doc
    Public action As String
    Public params As String

    Public Sub Open_Document()
        OpenDocument(Doc, action, params)
    End Sub
End Class
Public Class ListValue
    Private mvar_Param1
    Private mvar_Param2
    Private mvar_Param3
    Private mvar_Comm
    ''' <summary>
    ''' The values are fixed here, because the properties below are read-only.
    ''' </summary>
    Public Sub New(ByVal Command As String, ByVal P1 As Object, ByVal P2 As Object, ByVal P3 As Object)
        mvar_Comm = Command
        mvar_Param1 = P1
        mvar_Param2 = P2
        mvar_Param3 = P3
    End Sub

    Public ReadOnly Property Command() As String
        Get
            Command = mvar_Comm
        End Get
    End Property

    Public ReadOnly Property Param1()
        Get
            Param1 = mvar_Param1
        End Get
    End Property

    Public ReadOnly Property Param2()
        Get
            Param2 = mvar_Param2
        End Get
    End Property

    Public ReadOnly Property Param3()
        Get
            Param3 = mvar_Param3
        End Get
    End Property
End Class
