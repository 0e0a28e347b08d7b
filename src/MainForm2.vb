Friend NotInheritable Class MainForm2
    Inherits Form

    Public Sub New()
        Me.Text = "MainForm2"
    End Sub
End Class
