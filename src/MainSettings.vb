Friend NotInheritable Class MainSettings
    Friend Const REGISTRY_PATH As String = "App"
    Friend Const REGISTRY_KEY_LOGIN As String = "Login"
    Friend Const CIPHER_KEY As String = "k8Yq2vN5tR7wZ3mP"
    Friend Shared LOGIN_URL As String = ConfigurationManager.AppSettings("LoginUrl")
End Class
