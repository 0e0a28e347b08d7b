Friend NotInheritable Class Program
    <STAThread()> _
    Friend Shared Sub Main()
        Dim login_form As New LoginForm
        login_form.ShowDialog()

        If login_form.Result IsNot Nothing AndAlso login_form.Result.IsAuthenticated Then
            Application.Run(New MainForm2)
        End If
    End Sub
End Class
