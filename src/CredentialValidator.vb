Friend NotInheritable Class CredentialValidator
    Private username As String
    Private password As String
    Private keep_login As Boolean
    Private result As LoginResult
    Private response As String

    Public Sub New(ByVal username As String, ByVal password As String, ByVal keep_login As Boolean, ByVal result As LoginResult)
        Me.username = username
        Me.password = password
        Me.keep_login = keep_login
        Me.result = result
        Me.response = String.Empty
    End Sub

#Region " MAIN METHODS "
    Friend Function IsValidLogin() As Boolean
        Dim cipher As New RijndaelCipher
        Dim values As New NameValueCollection

        values.Add("username", Me.username)
        values.Add("password", cipher.Encrypt(Me.password, MainSettings.CIPHER_KEY))

        Try
            Using client As New WebClient
                Me.response = Encoding.UTF8.GetString(client.UploadValues(MainSettings.LOGIN_URL, values))
            End Using
        Catch ex As WebException
            Me.response = ex.Message
            Return False
        End Try

        ' OK, server address, database, user name and the encrypted password, one a line
        Dim lines As String() = Me.response.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
        If lines.Length < 5 OrElse lines(0) <> "OK" Then Return False

        Me.result.ServerAddress = lines(1)
        Me.result.Database = lines(2)
        Me.result.UserName = lines(3)
        Me.result.Password = cipher.Decrypt(lines(4), MainSettings.CIPHER_KEY)
        Me.result.IsAuthenticated = True

        If Me.keep_login Then
            SaveSetting(MainSettings.REGISTRY_PATH, MainSettings.REGISTRY_KEY_LOGIN, "Username", Me.username)
            SaveSetting(MainSettings.REGISTRY_PATH, MainSettings.REGISTRY_KEY_LOGIN, "Password", Me.password)
        End If

        Return True
    End Function

    Friend Function GetResponse() As String
        Return Me.response
    End Function
#End Region
End Class
