Imports Microsoft.Win32

''' <summary>Connect, Disconnect, the link watch and the startup options, through the stand-in rasdial.</summary>
Public Class ConnectionTests
    <Fact>
    Sub ConnectWritesThePhoneBookAndTurnsToDisconnect()
        Ui.Run(Sub()
                   Dim window = Ui.OpenMain()
                   window.ComboIcon1.SelectedIndex = 14
                   Ui.ClickConnect(window)
                   Dim book = IO.File.ReadAllText(Ui.Connections & "/connection.pbk")
                   Assert.StartsWith("[SurfOpenly]", book)
                   Assert.Contains("Device=WAN Miniport (IKEv2)", book)
                   Assert.Contains("PhoneNumber=UKIPVPN.COM", book)
                   Assert.Equal("Disconnect", window.cnctbtn.Text)
                   Assert.Equal("Freedom ONN", window.prctionlabel.Text)
                   Assert.False(window.ComboIcon1.Enabled)
                   ' cnctchkr is the link watch: it runs only while connected, and the other tests
                   ' check that it stops when the link is reset.
                   Assert.True(window.cnctchkr.Enabled)
                   Ui.ClickConnect(window)
                   window.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub FailedConnectShowsTheMessageAndTheFeedbackPanelOnce()
        Dim failing = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "failing-rasdial")
        IO.Directory.CreateDirectory(failing)
        ' This rasdial prints an error 800 line and exits with status 1, so every connect attempt
        ' in this test fails.
        IO.File.WriteAllText(failing & "/rasdial", "#!/bin/sh" & vbLf & "echo 'Remote Access error 800 - The remote connection was not made.'" & vbLf & "exit 1" & vbLf)
        ' The script must be executable, or the shell cannot run it in place of the rasdial found
        ' later on PATH.
        Process.Start("chmod", "+x """ & failing & "/rasdial""").WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' Putting the folder first on PATH makes the program find the failing rasdial before any
        ' other.
        Environment.SetEnvironmentVariable("PATH", failing & ":" & path)
        Try
            Ui.Run(Sub()
                       ' Clearing firstvisit lets the check at the end prove that the failure set
                       ' it again when the feedback panel came out.
                       Ui.Settings.firstvisit = False
                       Dim window = Ui.OpenMain()
                       Ui.ClickConnect(window)
                       Assert.Equal("Connect", window.cnctbtn.Text)
                       ' A status Left of 200 means the message has slid fully in, and a Panel2
                       ' Left of 0 means the feedback panel is fully out.
                       Ui.PumpUntil(Function() Not window.errtimer1.Enabled AndAlso Not window.panel2timer.Enabled, "the message and the feedback panel")
                       Assert.Equal(200, window.status.Left)
                       Assert.Equal(0, window.Panel2.Left)
                       Assert.True(Ui.Settings.firstvisit)
                       ' A second failure, reported while the message slides out (slowed down here): it
                       ' slides back in, and the feedback panel stays out.
                       window.errtimer2.Interval = 200
                       window.errtimer2.Start()
                       ' Waiting until Left drops below 200 ensures the second failure lands while
                       ' the slide-out is under way, not before it starts.
                       Ui.PumpUntil(Function() window.status.Left < 200, "the slide-out")
                       ' The panel is put back at -350 (hidden) so the next check can tell whether
                       ' the second failure brings it out again.
                       window.Panel2.Left = -350
                       Ui.ClickConnect(window)
                       Ui.PumpUntil(Function() Not window.errtimer1.Enabled AndAlso Not window.errtimer2.Enabled, "the message")
                       Assert.Equal(200, window.status.Left)
                       Assert.Equal(-350, window.Panel2.Left)
                       window.Dispose()
                   End Sub)
        Finally
            ' PATH is restored even when an assertion fails, so later tests reach the working
            ' rasdial again.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub

    <Fact>
    Sub DisconnectReturnsToConnectAndRemovesTheFiles()
        Ui.Run(Sub()
                   Dim window = Ui.OpenMain()
                   Ui.ClickConnect(window)
                   Assert.Equal("Disconnect", window.cnctbtn.Text)
                   Ui.ClickConnect(window)
                   Assert.Equal("Connect", window.cnctbtn.Text)
                   Assert.Equal("Freedom OFF", window.prctionlabel.Text)
                   Assert.True(window.ComboIcon1.Enabled)
                   ' Disconnecting deletes both files that connecting leaves in the connections
                   ' folder.
                   Assert.False(IO.File.Exists(Ui.Connections & "/connection.pbk"))
                   Assert.False(IO.File.Exists(Ui.Connections & "/disconnect.bat"))
                   window.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub LinkWatchResetsOnlyWhenThePingFails()
        Ui.Run(Sub()
                   Dim window = Ui.OpenMain()
                   Ui.ClickConnect(window)
                   ' Pumping one full interval plus 500 ms lets the watch fire at least once while
                   ' the ping still succeeds, which must not reset the link.
                   Ui.Pump(window.cnctchkr.Interval + 500)
                   Assert.Equal("Disconnect", window.cnctbtn.Text)
                   Assert.True(window.cnctchkr.Enabled)
                   ' Without the hosts entry the ping's host name does not resolve; the wait is
                   ' capped at 10 seconds instead of the default 30.
                   Ui.WithoutHost("www.google.com", Sub() Ui.PumpUntil(Function() Not window.cnctchkr.Enabled, "a failed ping", 10))
                   Assert.Equal("Connect", window.cnctbtn.Text)
                   Assert.Equal("Freedom OFF", window.prctionlabel.Text)
                   Assert.True(window.ComboIcon1.Enabled)
                   ' The reset shows the message; waiting for it to finish sliding in keeps it
                   ' from overlapping the next connect.
                   Ui.PumpUntil(Function() window.status.Left = 200, "the message")
                   Ui.ClickConnect(window)
                   Assert.True(window.cnctchkr.Enabled)
                   ' Here the ping gets no reply and times out rather than throwing, and that
                   ' outcome must reset the link as well.
                   Ui.WithoutPingReplies(Sub() Ui.PumpUntil(Function() Not window.cnctchkr.Enabled, "a timed-out ping", 10))
                   Assert.Equal("Connect", window.cnctbtn.Text)
                   Assert.True(window.ComboIcon1.Enabled)
                   window.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub RunAtStartupWritesAndClearsTheRunValue()
        Ui.Run(Sub()
                   Dim window = Ui.OpenMain()
                   ' The lambda reopens the Run key on each call, so each check sees the value as
                   ' it stands after the click.
                   Dim run = Function() Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run").GetValue("SurfOpenly")
                   window.strtupopen.PerformClick()
                   Assert.True(Ui.Settings.startup)
                   ' The value is the quoted path to the executable, then two spaces and
                   ' /MINIMIZED.
                   Assert.Equal("""" & Application.StartupPath & "\SurfOpenly.exe""  /MINIMIZED", run())
                   window.strtupopen.PerformClick()
                   Assert.False(Ui.Settings.startup)
                   ' Turning the option off leaves the value in place with empty text rather than
                   ' deleting it.
                   Assert.Equal("", run())
                   window.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub AutoProtectConnectsAtStart()
        Ui.Run(Sub()
                   Dim window = Ui.OpenMain()
                   window.autoprotect.PerformClick()
                   Assert.True(Ui.Settings.atoprotect)
                   window.Dispose()
                   ' The second window opens while atoprotect is still set, so it connects without
                   ' a click.
                   Dim protectedWindow = Ui.OpenMain()
                   ' Clearing the setting right after the window opens keeps later tests from
                   ' connecting at start.
                   Ui.Settings.atoprotect = False
                   Ui.PumpUntil(Function() protectedWindow.cnctbtn.Text = "Disconnect", "the connection")
                   Ui.ClickConnect(protectedWindow)
                   protectedWindow.Dispose()
               End Sub)
    End Sub
End Class
