' Stand-in for the site where users register (a sign-in service that can't be had here).
' Listens on localhost, checks the posted username and encrypted password against
' users.txt beside it and answers a valid login with that user's database connection:
' "OK", server address, database, user name and the encrypted password, one a line.
Friend NotInheritable Class LoginSite
    Private Const PREFIX As String = "http://localhost:8085/login/"
    Private Const CIPHER_KEY As String = "k8Yq2vN5tR7wZ3mP"

    Friend Shared Sub Main()
        Dim listener As New HttpListener
        listener.Prefixes.Add(PREFIX)
        listener.Start()
        Console.WriteLine("Login site listening on " & PREFIX)

        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim body As String
            Using reader As New StreamReader(context.Request.InputStream)
                body = reader.ReadToEnd()
            End Using

            Dim answer As String = Reply(HttpUtility.ParseQueryString(body))
            Dim answer_bytes As Byte() = Encoding.UTF8.GetBytes(answer)
            context.Response.ContentType = "text/plain; charset=utf-8"
            context.Response.OutputStream.Write(answer_bytes, 0, answer_bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Shared Function Reply(ByVal form As Specialized.NameValueCollection) As String
        Dim password As String
        Try
            password = Encoding.UTF8.GetString(Crypt(Convert.FromBase64String(form("password")), False))
        Catch ex As Exception
            Return "Wrong username or password."
        End Try

        For Each line As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "users.txt"))
            Dim fields As String() = line.Split("|"c)
            If Not line.StartsWith("#") AndAlso fields.Length = 6 AndAlso fields(0) = form("username") AndAlso fields(1) = password Then
                Dim db_password As String = Convert.ToBase64String(Crypt(Encoding.UTF8.GetBytes(fields(5)), True))
                Return String.Join(vbLf, "OK", fields(2), fields(3), fields(4), db_password)
            End If
        Next

        Return "Wrong username or password."
    End Function

    ' AES with the key shared with the program, ECB, PKCS7
    Private Shared Function Crypt(ByVal data As Byte(), ByVal encrypt As Boolean) As Byte()
        Using cipher As Aes = Aes.Create()
            cipher.Key = Encoding.ASCII.GetBytes(CIPHER_KEY)
            cipher.Mode = CipherMode.ECB
            cipher.Padding = PaddingMode.PKCS7
            Dim transform As ICryptoTransform = If(encrypt, cipher.CreateEncryptor(), cipher.CreateDecryptor())
            Return transform.TransformFinalBlock(data, 0, data.Length)
        End Using
    End Function
End Class
