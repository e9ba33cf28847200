''' <summary>
''' Shown at start until the user ticks "Never show this again", which main reads from
''' My.Settings.nevershowagain.
''' </summary>
Public Class adblock
    Private Sub adblock_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.CenterToScreen()
        nevershow.Checked = My.Settings.nevershowagain
    End Sub

    Private Sub nevershow_CheckedChanged(sender As Object, e As EventArgs) Handles nevershow.CheckedChanged
        My.Settings.nevershowagain = nevershow.Checked
        My.Settings.Save()
    End Sub
End Class
