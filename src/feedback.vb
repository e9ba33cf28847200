' Runs a feedback form whose three text boxes show grey placeholder text until they are clicked or
' focused, and show it again when left empty. Pressing send starts the mailsender background
' worker. The worker builds a plain-text message from the three boxes, sends it over SMTP with SSL
' on port 587, and records the outcome in the shared mailsent flag. When the worker completes,
' sendtimer slides the send button right 25 pixels per tick until its X reaches 400, then shows
' Label1 with a success or failure message. Clicking the failure message moves the button back so
' another send can run.
Imports System.Net.Mail

Public Class feedback
    ''' <summary>
    ''' Set by the worker thread and read by sendtimer_Tick only after RunWorkerCompleted has
    ''' started the timer.
    ''' </summary>
    Dim mailsent As Boolean = False
    Private Sub uname_MouseClick(sender As System.Object, e As System.EventArgs) Handles uname.MouseClick
        ' Clearing only when the placeholder is showing keeps typed text from being wiped by a
        ' later click.
        If uname.Text = "Name" Then
            uname.Text = ""
            uname.ForeColor = Color.Black
        End If
    End Sub

    Private Sub uname_GotFocus(sender As System.Object, e As System.EventArgs) Handles uname.GotFocus
        If uname.Text = "Name" Then
            uname.Text = ""
            uname.ForeColor = Color.Black
        End If
    End Sub

    Private Sub uname_LostFocus(sender As System.Object, e As System.EventArgs) Handles uname.LostFocus
        ' The placeholder returns only for an empty box, so an untouched box is sent with the word
        ' Name as its value.
        If uname.Text = "" Then
            uname.Text = "Name"
            uname.ForeColor = Color.LightGray
        End If
    End Sub
    Private Sub email_MouseClick(sender As System.Object, e As System.EventArgs) Handles email.MouseClick
        If email.Text = "Email" Then
            email.Text = ""
            email.ForeColor = Color.Black
        End If
    End Sub


    Private Sub email_GotFocus(sender As System.Object, e As System.EventArgs) Handles email.GotFocus
        If email.Text = "Email" Then
            email.Text = ""
            email.ForeColor = Color.Black
        End If
    End Sub

    Private Sub email_LostFocus(sender As System.Object, e As System.EventArgs) Handles email.LostFocus
        If email.Text = "" Then
            email.Text = "Email"
            email.ForeColor = Color.LightGray
        End If
    End Sub
    Private Sub email_TextChanged(sender As System.Object, e As System.EventArgs) Handles email.TextChanged

    End Sub
    Private Sub msg_MouseClick(sender As System.Object, e As System.EventArgs) Handles msg.MouseClick
        If msg.Text = "Feedback or Suggestion" Then
            msg.Text = ""
            msg.ForeColor = Color.Black
        End If
    End Sub

    Private Sub msg_GotFocus(sender As System.Object, e As System.EventArgs) Handles msg.GotFocus
        If msg.Text = "Feedback or Suggestion" Then
            msg.Text = ""
            msg.ForeColor = Color.Black
        End If
    End Sub

    Private Sub msg_LostFocus(sender As System.Object, e As System.EventArgs) Handles msg.LostFocus
        If msg.Text = "" Then
            msg.Text = "Feedback or Suggestion"
            msg.ForeColor = Color.LightGray
        End If
    End Sub
    Private Sub msg_TextChanged(sender As System.Object, e As System.EventArgs) Handles msg.TextChanged
    End Sub
    Private Sub sendbtn_Click(sender As System.Object, e As System.EventArgs) Handles sendbtn.Click
        Try
            ' RunWorkerAsync throws while the worker is still busy, so a second click during a
            ' send goes to the empty Catch and starts nothing.
            mailsender.RunWorkerAsync()
            mailsending.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub sendtimer_Tick(sender As System.Object, e As System.EventArgs) Handles sendtimer.Tick
        Dim existingpoint As Point = sendbtn.Location
        ' The test is exact equality. Starting from the reset X of 150, ten 25-pixel steps reach
        ' 400, so any starting X must differ from 400 by a multiple of 25.
        If existingpoint.X = 400 Then
            sendtimer.Stop()
            Label1.Visible = True
            If mailsent = False Then
                Label1.Cursor = Cursors.Hand
                ' Label1_Click matches this exact text to decide whether to reset, so the two
                ' strings must stay identical.
                Label1.Text = "Message has not been sent. Click me to try again."
                Label1.ForeColor = Color.Red
            Else
                Label1.ForeColor = Color.YellowGreen
                Label1.Text = "Thank you. We'll make contact with your shortly."
            End If
            ' Cleared after each result is shown, so the next send counts as failed unless the
            ' worker sets it to True again.
            mailsent = False
        Else
            sendbtn.Location = New Point(sendbtn.Location.X + 25, sendbtn.Location.Y)
        End If
    End Sub

    Private Sub mailsender_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles mailsender.DoWork
        Try
            Dim mailMsg As System.Net.Mail.MailMessage
            Dim smg As System.Net.Mail.SmtpClient
            smg = New System.Net.Mail.SmtpClient
            mailMsg = New System.Net.Mail.MailMessage

            smg.UseDefaultCredentials = False
            smg.Credentials = _
                    New System.Net.NetworkCredential("sender@mail.example", "YOUR_SMTP_PASSWORD")
            smg.Port = 587
            smg.EnableSsl = True
            smg.Host = "smtp.live.com" 'for gmail - smtp.gmail.com, for outlook - smtp.live.com

            mailMsg.From = New MailAddress("sender@mail.example")
            mailMsg.To.Add("recipient@mail.example")

            mailMsg.Subject = "SurfOpenly - Feedback Message"
            mailMsg.IsBodyHtml = False
            ' Fields are separated by blank lines, and any box still showing its placeholder
            ' contributes that placeholder text.
            Dim bdy As String = "Name: " & uname.Text & vbNewLine & vbNewLine & "Email: " & email.Text & vbNewLine & vbNewLine & "Message: " & vbNewLine & msg.Text & vbNewLine & vbNewLine & "Official Email Sent From SurfOpenly Feedback Form."
            mailMsg.Body = bdy
            smg.Send(mailMsg)
            ' Reached only after Send returns, so an exception anywhere in building or sending the
            ' message leaves mailsent False.
            mailsent = True
        Catch ex As Exception
            mailsent = False
        End Try
    End Sub

    Private Sub mailsender_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles mailsender.RunWorkerCompleted
        mailsending.Visible = False
        ' The timer starts only after the worker finishes, so mailsent already holds this send's
        ' outcome when the tick handler reads it.
        sendtimer.Start()
    End Sub
    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click
        If Label1.Text = "Message has not been sent. Click me to try again." Then
            Label1.Visible = False
            ' Moves the button back to X 150 so the timer's walk to 400 can run again on the next
            ' send.
            sendbtn.Location = New Point(150, 204)
            Label1.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub feedback_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.CenterToScreen()
    End Sub
End Class
