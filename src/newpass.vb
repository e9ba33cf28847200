''' <summary>
''' Lets the user drag the window by its surface and save a new password to the application
''' settings. MouseDown stores the cursor's grab point and sets ismove, MouseMove shifts the form by
''' the cursor's offset from that point, and MouseUp clears the flag. Clicking PictureBox2 saves
''' non-empty text from spass and reports the result in Label6.
''' </summary>
Public Class newpass
    Dim ismove As Boolean = False
    Dim posx, posy As Integer
    Private Sub newpass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This property is shared, so the cross-thread check is switched off for every form in the
        ' process, not only this one.
        Form.CheckForIllegalCrossThreadCalls = False
        Me.CenterToScreen()
        Label6.Text = "Hey! write something"
    End Sub

    Private Sub newpass_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ismove = True
            posx = e.X
            posy = e.Y
        End If
    End Sub

    Private Sub newpass_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If ismove = True Then
            ' e.X is relative to the form, so grabbing at posx 10 and moving to 15 shifts the form
            ' 5 right, which brings the cursor back to 10 relative.
            Me.Location = New Point(Me.Location.X + (e.X - posx), Me.Location.Y + (e.Y - posy))
        End If
    End Sub

    Private Sub newpass_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ismove = False
        End If
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Label6.Visible = False
        ' Empty input leaves the stored setting unchanged and only shows the prompt again.
        If (spass.Text <> "") Then
            My.Settings.eurosr1 = spass.Text
            ' Without Save the new value would last only until the application exits.
            My.Settings.Save()
            Label6.Visible = True
            Label6.Text = "New password is saved, please close this window and reconnect"
        Else
            Label6.Text = "Hey! write something"
            Label6.Visible = True
        End If
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        ' The page opens in the default browser only while main's ComboIcon1 has this entry
        ' selected.
        If (main.ComboIcon1.SelectedItem.ToString() = "Europe Server 1") Then
            System.Diagnostics.Process.Start("http://www.vpnbook.com/freevpn")
        End If
    End Sub
End Class
