Friend NotInheritable Class LoginResult
    Friend ServerAddress As String
    Friend UserName As String
    Friend Password As String
    Friend IsAuthenticated As Boolean
    Friend Database As String

    Public Sub New()
        ServerAddress = String.Empty
        UserName = String.Empty
        Password = String.Empty
        IsAuthenticated = False
        Database = String.Empty
    End Sub
End Class
