Friend NotInheritable Class LoginForm
    Friend Result As LoginResult

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " EVENTS "
    Private Sub Login_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim main_form As New MainForm2
        Me.Icon = main_form.Icon
        main_form.Dispose()
        main_form = Nothing

        Dim username As String = GetSetting(MainSettings.REGISTRY_PATH, MainSettings.REGISTRY_KEY_LOGIN, "Username", String.Empty)
        Dim password As String = GetSetting(MainSettings.REGISTRY_PATH, MainSettings.REGISTRY_KEY_LOGIN, "Password", String.Empty)

        If username <> String.Empty And password <> String.Empty Then
            Dim ud As New LoginResult
            Dim req As New CredentialValidator(username, password, True, ud)

            If req.IsValidLogin() = False Or ud.IsAuthenticated = False Or String.IsNullOrEmpty(ud.ServerAddress) Or String.IsNullOrEmpty(ud.UserName) Or String.IsNullOrEmpty(ud.Password) Or String.IsNullOrEmpty(ud.Database) Then
                Dim response = req.GetResponse()

                MessageBox.Show(response)

                UserNameTextBox.Text = username
                PasswordTextBox.Text = password
            Else
                Me.Result = New LoginResult
                Me.Result.IsAuthenticated = True

                Me.Close()
            End If
        End If
    End Sub

    Private Sub BtnLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim ud As New LoginResult
        Dim req As New CredentialValidator(Me.UserNameTextBox.Text, Me.PasswordTextBox.Text, True, ud)

        If req.IsValidLogin() = False Or ud.IsAuthenticated = False Or String.IsNullOrEmpty(ud.ServerAddress) Or String.IsNullOrEmpty(ud.UserName) Or String.IsNullOrEmpty(ud.Password) Or String.IsNullOrEmpty(ud.Database) Then
            Dim response = req.GetResponse()

            MessageBox.Show(response)
        Else
            Me.Result = New LoginResult
            Me.Result.IsAuthenticated = True

            Me.Close()
        End If
    End Sub
#End Region
End Class
