''' <summary>
''' Pairs a displayed Key with a stored Val, plus an optional ID, so a ComboBox can bind to them by
''' property name. LoadExt fills Key from VALUE, Val from EXTENDED and ID from unique_id, and the
''' two-argument constructor leaves ID as Nothing.
''' </summary>
Public Class ExtVal
    Private mvar_Key As String
    Private mvar_Val As String
    Public ID As String

    Public Sub New(ByVal Key As String, ByVal Val As String)
        mvar_Key = Key
        mvar_Val = Val
    End Sub

    Public Sub New(ByVal Key As String, ByVal Val As String, ByVal _Id As String)
        mvar_Key = Key
        mvar_Val = Val
        ID = _Id
    End Sub

    Public Property Key() As String
        Get
            Return mvar_Key
        End Get
        Set(ByVal value As String)
            mvar_Key = value
        End Set
    End Property

    Public Property Val() As String
        Get
            Return mvar_Val
        End Get
        Set(ByVal value As String)
            mvar_Val = value
        End Set
    End Property
End Class
