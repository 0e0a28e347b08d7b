Public NotInheritable Class LoginTests
    Implements IDisposable

    Private Const USER As String = "demo"
    Private Const PASSWORD As String = "demo123"

    Public Sub New()
        Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If GetSetting(MainSettings.REGISTRY_PATH, MainSettings.REGISTRY_KEY_LOGIN, "Username", String.Empty) <> String.Empty Then
            DeleteSetting(MainSettings.REGISTRY_PATH)
        End If
    End Sub

    <Fact>
    Public Sub ValidLoginThroughTheFormAuthenticatesAndKeepsTheLogin()
        Dim form As New LoginForm
        form.Show()
        form.UserNameTextBox.Text = USER
        form.PasswordTextBox.Text = PASSWORD
        form.OkButton.PerformClick()

        Assert.True(form.Result.IsAuthenticated)
        Assert.Equal(USER, GetSetting(MainSettings.REGISTRY_PATH, MainSettings.REGISTRY_KEY_LOGIN, "Username"))
        Assert.Equal(PASSWORD, GetSetting(MainSettings.REGISTRY_PATH, MainSettings.REGISTRY_KEY_LOGIN, "Password"))
    End Sub

    <Fact>
    Public Sub KeptValidLoginClosesTheFormByItself()
        SaveSetting(MainSettings.REGISTRY_PATH, MainSettings.REGISTRY_KEY_LOGIN, "Username", USER)
        SaveSetting(MainSettings.REGISTRY_PATH, MainSettings.REGISTRY_KEY_LOGIN, "Password", PASSWORD)
        Dim form As New LoginForm
        form.Show()

        Assert.True(form.Result.IsAuthenticated)
        Assert.False(form.Visible)
    End Sub

    <Fact>
    Public Sub ValidatorFillsTheSitesDatabaseConnection()
        Dim result As New LoginResult
        Assert.True(New CredentialValidator(USER, PASSWORD, False, result).IsValidLogin())

        Assert.Equal("localhost", result.ServerAddress)
        Assert.Equal("shop", result.Database)
        Assert.Equal("shop_user", result.UserName)
        Assert.Equal("shop_pass", result.Password)
        Assert.Equal(String.Empty, GetSetting(MainSettings.REGISTRY_PATH, MainSettings.REGISTRY_KEY_LOGIN, "Username", String.Empty))
    End Sub

    <Fact>
    Public Sub WrongPasswordGivesTheSitesMessage()
        Dim result As New LoginResult
        Dim req As New CredentialValidator(USER, "wrong", True, result)

        Assert.False(req.IsValidLogin())
        Assert.False(result.IsAuthenticated)
        Assert.Equal("Wrong username or password.", req.GetResponse())
    End Sub

    <Fact>
    Public Sub SiteNotRunningGivesFalseAndTheErrorsMessage()
        Dim login_url As String = MainSettings.LOGIN_URL
        MainSettings.LOGIN_URL = "http://localhost:1/login/"
        Try
            Dim req As New CredentialValidator(USER, PASSWORD, True, New LoginResult)
            Assert.False(req.IsValidLogin())
            Assert.NotEmpty(req.GetResponse())
        Finally
            MainSettings.LOGIN_URL = login_url
        End Try
    End Sub

    <Fact>
    Public Sub DecryptGivesBackWhatEncryptGave()
        Dim cipher As New RijndaelCipher
        Dim plain_text As String = "hello world, a text longer than one block"

        Assert.Equal(plain_text, cipher.Decrypt(cipher.Encrypt(plain_text, MainSettings.CIPHER_KEY), MainSettings.CIPHER_KEY))
    End Sub
End Class
