''' <summary>
''' Shows the program's name and version. main stores Label4's text in the registry as the
''' running version, which the update check compares against.
''' </summary>
Public Class about
    Private Sub about_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.CenterToScreen()
    End Sub
End Class
