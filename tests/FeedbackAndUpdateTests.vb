Imports Microsoft.Win32

''' <summary>The update check and the feedback mail, through the stand-in update and mail servers.</summary>
Public Class FeedbackAndUpdateTests
    <Fact>
    Sub UpdateCheckReadsAServedVersionThatDiffersFromTheStoredOne()
        Ui.Run(Sub()
                   Dim window = Ui.OpenMain()
                   ' readver is a private instance field, so it can only be read through
                   ' reflection.
                   Dim readver = GetType(main).GetField("readver", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                   ' OpenMain swaps in a worker that never runs the completion step, so the modal
                   ' update prompt cannot block the test; only the downloaded value is checked.
                   Ui.PumpUntil(Function() Not window.updatecheck.IsBusy, "the update check")
                   Dim stored = Registry.CurrentUser.OpenSubKey("SOFTWARE\SurfOpenly").GetValue("ver")
                   Assert.Equal("1.1", readver.GetValue(window))
                   ' The served version must differ from the one stored under "ver", which is the
                   ' condition that would offer an update.
                   Assert.NotEqual(stored, readver.GetValue(window))
                   window.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub SendDeliversTheFeedbackMail()
        Dim mails = Environment.GetEnvironmentVariable("STANDIN_MAIL_DIR")
        ' Taking a snapshot of the mail folder first lets the test pick out only the mail this
        ' send produced.
        Dim before = IO.Directory.GetFiles(mails)
        Ui.Run(Sub()
                   Dim form As New feedback()
                   form.Show()
                   form.uname.Text = "Ann"
                   form.email.Text = "ann@example.org"
                   form.msg.Text = "Fast servers"
                   Ui.Click(form.sendbtn)
                   Ui.PumpUntil(Function() form.Label1.Visible, "the outcome")
                   ' Label1 only becomes visible once sending finishes, and its text tells success
                   ' from failure.
                   Assert.Equal("Thank you. We'll make contact with your shortly.", form.Label1.Text)
                   form.Dispose()
               End Sub)
        Dim received = IO.Directory.GetFiles(mails).Except(before).ToArray()
        Assert.Single(received)
        Dim mail = IO.File.ReadAllText(received(0))
        Assert.Contains("Subject: SurfOpenly - Feedback Message", mail)
        ' The body puts a blank line between each field, with the message text on the line after
        ' "Message: ".
        Assert.Contains("Name: Ann" & vbCrLf & vbCrLf & "Email: ann@example.org" & vbCrLf & vbCrLf & "Message: " & vbCrLf & "Fast servers" & vbCrLf & vbCrLf & "Official Email Sent From SurfOpenly Feedback Form.", mail)
    End Sub

    <Fact>
    Sub UnsentFeedbackOffersToTryAgain()
        Ui.Run(Sub()
                   Dim form As New feedback()
                   form.Show()
                   ' Taking smtp.live.com out of the hosts file makes the send fail; the entry is
                   ' restored once the body returns.
                   Ui.WithoutHost("smtp.live.com", Sub()
                                                       Ui.Click(form.sendbtn)
                                                       Ui.PumpUntil(Function() form.Label1.Visible, "the outcome")
                                                   End Sub)
                   Assert.Equal("Message has not been sent. Click me to try again.", form.Label1.Text)
                   ' Clicking the failure label hides it and puts the send button back at (150,
                   ' 204), ready for another try.
                   Ui.Click(form.Label1)
                   Assert.False(form.Label1.Visible)
                   Assert.Equal(New Point(150, 204), form.sendbtn.Location)
                   form.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub NamePlaceholderClearsOnFocusAndReturnsWhenLeftEmpty()
        Ui.Run(Sub()
                   Dim form As New feedback()
                   form.Show()
                   ' The focus events are raised directly, since a test has no real keyboard focus
                   ' to move.
                   Ui.Raise(form.uname, "OnGotFocus", EventArgs.Empty)
                   Assert.Equal("", form.uname.Text)
                   Ui.Raise(form.uname, "OnLostFocus", EventArgs.Empty)
                   ' Leaving the box empty brings back the "Name" placeholder in light gray.
                   Assert.Equal("Name", form.uname.Text)
                   Assert.Equal(Color.LightGray, form.uname.ForeColor)
                   form.Dispose()
               End Sub)
    End Sub
End Class
