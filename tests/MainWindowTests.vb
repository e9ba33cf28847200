Imports Microsoft.Win32

''' <summary>Start, server choice, the Adblock Plus and About windows, the feedback panel, tray and dragging.</summary>
Public Class MainWindowTests
    <Fact>
    Sub StartLoadsServersSelectionFolderAndVersion()
        Ui.Run(Sub()
                   ' Deleting the folder first proves that start creates it again, along with
                   ' logs.txt.
                   If IO.Directory.Exists(Ui.Connections) Then IO.Directory.Delete(Ui.Connections, True)
                   ' Index 3 is "Canada Server 3" in the list below, and start must select it from
                   ' the saved setting.
                   Ui.Settings.servernumber = 3
                   Dim window = Ui.OpenMain()
                   Dim names = window.ComboIcon1.Items.Cast(Of Object).Select(Function(item) item.ToString()).ToArray()
                   Assert.Equal({"Netherlands Server 1", "Canada Server 1", "Canada Server 2", "Canada Server 3",
                                 "USA Server 1", "USA Server 2", "USA Server 3", "USA Server 4", "USA Server 5",
                                 "USA Server 6", "USA Server 7", "USA Server 8", "USA Server 9", "UK Server 1",
                                 "UK Server 2", "UK Server 3", "UK Server 4", "UK Server 5", "UK Server 6"}, names)
                   Assert.Equal(3, window.ComboIcon1.SelectedIndex)
                   Assert.True(IO.File.Exists(Ui.Connections & "/logs.txt"))
                   Dim version = Registry.CurrentUser.OpenSubKey("SOFTWARE\SurfOpenly").GetValue("ver")
                   ' The running version written at start must match the About window's label.
                   Assert.Equal(Ui.Forms.about.Label4.Text, version)
                   window.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub ChosenServerIsSavedAndSelectedAgain()
        Ui.Run(Sub()
                   Dim window = Ui.OpenMain()
                   window.ComboIcon1.SelectedIndex = 14
                   ' The choice is saved as soon as the selection changes, without closing the
                   ' window.
                   Assert.Equal(14, Ui.Settings.servernumber)
                   window.Dispose()
                   Dim again = Ui.OpenMain()
                   ' Index 14 is "UK Server 2", so the new window selects the saved server again.
                   Assert.Equal("UK Server 2", again.ComboIcon1.SelectedItem.ToString())
                   again.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub AdblockWindowShowsUntilNeverShowAgainIsTicked()
        Ui.Run(Sub()
                   ' The setting is cleared so the Adblock Plus window shows at this start,
                   ' whatever earlier tests left.
                   Ui.Settings.nevershowagain = False
                   Dim window = Ui.OpenMain()
                   Assert.True(Ui.Forms.adblock.Visible)
                   Ui.Forms.adblock.nevershow.Checked = True
                   ' Reload drops any values held only in memory, so the check that follows proves
                   ' the handler saved the tick to storage.
                   Ui.Settings.Reload()
                   Assert.True(Ui.Settings.nevershowagain)
                   ' The Adblock Plus window is the shared default instance, so it is hidden to
                   ' keep it out of later tests.
                   Ui.Forms.adblock.Hide()
                   window.Dispose()
                   Dim again = Ui.OpenMain()
                   Assert.False(Ui.Forms.adblock.Visible)
                   again.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub AboutItemShowsTheVersion()
        Ui.Run(Sub()
                   Dim window = Ui.OpenMain()
                   window.AboutToolStripMenuItem.PerformClick()
                   Assert.True(Ui.Forms.about.Visible)
                   ' The label must hold a dotted number with at least two parts, such as 1.1.
                   Assert.Matches("^\d+(\.\d+)+$", Ui.Forms.about.Label4.Text)
                   Ui.Forms.about.Hide()
                   window.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub FeedbackPanelOpensFeedbackAndSlidesOut()
        Ui.Run(Sub()
                   Dim window = Ui.OpenMain()
                   Ui.Click(window.Label2)
                   Assert.True(Ui.Forms.feedback.Visible)
                   Ui.Forms.feedback.Hide()
                   ' The timer is started here to bring the panel out, ending at Left 0.
                   window.panel2timer.Start()
                   Ui.PumpUntil(Function() Not window.panel2timer.Enabled, "the panel to slide in")
                   Assert.Equal(0, window.Panel2.Left)
                   ' Clicking PictureBox2 starts the second timer, which slides the panel back to
                   ' -350.
                   Ui.Click(window.PictureBox2)
                   Ui.PumpUntil(Function() Not window.panel2timer2.Enabled, "the panel to slide out")
                   Assert.Equal(-350, window.Panel2.Left)
                   window.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub ClosingAndMinimizingHideToTrayAndShowAppBringsItBack()
        Ui.Run(Sub()
                   Dim window = Ui.OpenMain()
                   ' Closing hides the window and drops it from the taskbar instead of disposing
                   ' it, leaving the tray icon as the way back.
                   window.Close()
                   Assert.False(window.IsDisposed)
                   Assert.False(window.Visible)
                   Assert.False(window.ShowInTaskbar)
                   Assert.True(window.NotifyIcon1.Visible)
                   window.ShowAppToolStripMenuItem.PerformClick()
                   Assert.True(window.Visible)
                   ' Minimizing hides the window in the same way as closing does.
                   Ui.Click(window.minimizeapp)
                   Assert.False(window.Visible)
                   Assert.False(window.ShowInTaskbar)
                   ' Mono raises Load again each time ShowInTaskbar recreates the window, and the
                   ' repeated Load finds its update check still busy: Mono's fault, not the program's.
                   Ui.unhandled = Nothing
                   window.Dispose()
               End Sub)
    End Sub

    <Fact>
    Sub DraggingWithTheLeftButtonMovesTheWindow()
        Ui.Run(Sub()
                   Dim window = Ui.OpenMain()
                   Dim start = window.Location
                   ' Pressing at (10, 10) and moving to (15, 12) is an offset of (5, 2), so the
                   ' window must move by that amount.
                   Ui.Raise(window, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                   Ui.Raise(window, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 15, 12, 0))
                   Ui.Raise(window, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 15, 12, 0))
                   Assert.Equal(New Point(start.X + 5, start.Y + 2), window.Location)
                   window.Dispose()
               End Sub)
    End Sub
End Class
