' Runs a tray-resident VPN client window. The user picks a server in an icon combo box, and a
' background worker writes a one-entry dial-up phonebook and a rasdial batch file into a folder
' under My Documents, runs them hidden, and judges success from the text rasdial wrote to a log
' file. The connect button's caption doubles as the connection state: DoWork branches on it, and
' RunWorkerCompleted turns the chkcnct and errorcnct flags that DoWork set into timer starts.
' Timers slide panels in fixed pixel steps and ping periodically while connected. Settings hold
' the chosen server index and startup options, and the registry holds the running version, which
' an async check compares with a downloaded one.
Imports System.IO
Imports System.Net
Imports Microsoft.Win32
Public Class main
    ''' <summary>
    ''' Drag state for the window. ismove is true only while the left button is held, and posx/posy
    ''' keep the client-area point where the press happened.
    ''' </summary>
    Dim ismove As Boolean = False
    Private posx As Integer
    Private posy As Integer
    ''' <summary>
    ''' Shared registry handle, reopened and closed in Load, in the startup toggle and in the update
    ''' check. Each use opens its own key, so no value carries over between them.
    ''' </summary>
    Dim stratupreg As RegistryKey
    Private Sub main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub main_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling keeps the process alive; closing the window only hides it to the tray.
        ' Both Quit items end with End, which does not pass through this handler.
        e.Cancel = True
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(200)
        Me.Hide()
        Me.ShowInTaskbar = False
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Filled by updatecheck_DoWork on the worker thread and read in
    ''' updatecheck_RunWorkerCompleted. If it stays empty, the download failed and no prompt
    ''' appears.
    ''' </summary>
    Dim readver = ""
    Private Sub main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Turns off cross-thread checks for controls. This is what lets BackgroundWorker1_DoWork
        ' read and set cnctbtn, ComboIcon1 and the labels directly from its worker thread.
        CheckForIllegalCrossThreadCalls = False
        ' Places the form's top-left corner 733 by 398 pixels in from the bottom-right of the
        ' primary working area. With a 1920 by 1040 working area it lands at (1187, 642).
        Me.Location = New Point(Screen.PrimaryScreen.WorkingArea.Width - 733, Screen.PrimaryScreen.WorkingArea.Height - 398)
        ' The folder and an empty logs.txt are created only when the folder is missing. An
        ' existing folder is left as is, even without logs.txt.
        If IO.Directory.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections") = False Then
            IO.Directory.CreateDirectory(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections")
            File.Create(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\logs.txt").Close()
        End If
        ' Runs after the folder setup but before the server list or any connection work, so a
        ' second copy exits before touching the phonebook.
        CheckForExistingInstance()

        ' The order of these Add calls fixes what the index stored in My.Settings.servernumber
        ' means, while BackgroundWorker1_DoWork matches on the display text. Renaming an item
        ' needs a matching branch there, and reordering changes which server a saved index
        ' restores. The second argument is the icon index, shared by all items of one country (3,
        ' 2, 1, 0).
        ComboIcon1.Items.Add(New ComboBoxIconItem("Netherlands Server 1", 3))
        ComboIcon1.Items.Add(New ComboBoxIconItem("Canada Server 1", 2))
        ComboIcon1.Items.Add(New ComboBoxIconItem("Canada Server 2", 2))
        ComboIcon1.Items.Add(New ComboBoxIconItem("Canada Server 3", 2))
        ComboIcon1.Items.Add(New ComboBoxIconItem("USA Server 1", 1))
        ComboIcon1.Items.Add(New ComboBoxIconItem("USA Server 2", 1))
        ComboIcon1.Items.Add(New ComboBoxIconItem("USA Server 3", 1))
        ComboIcon1.Items.Add(New ComboBoxIconItem("USA Server 4", 1))
        ComboIcon1.Items.Add(New ComboBoxIconItem("USA Server 5", 1))
        ComboIcon1.Items.Add(New ComboBoxIconItem("USA Server 6", 1))
        ComboIcon1.Items.Add(New ComboBoxIconItem("USA Server 7", 1))
        ComboIcon1.Items.Add(New ComboBoxIconItem("USA Server 8", 1))
        ComboIcon1.Items.Add(New ComboBoxIconItem("USA Server 9", 1))
        ComboIcon1.Items.Add(New ComboBoxIconItem("UK Server 1", 0))
        ComboIcon1.Items.Add(New ComboBoxIconItem("UK Server 2", 0))
        ComboIcon1.Items.Add(New ComboBoxIconItem("UK Server 3", 0))
        ComboIcon1.Items.Add(New ComboBoxIconItem("UK Server 4", 0))
        ComboIcon1.Items.Add(New ComboBoxIconItem("UK Server 5", 0))
        ComboIcon1.Items.Add(New ComboBoxIconItem("UK Server 6", 0))

        ' Must follow the Add calls, because a saved index above 18 throws. Setting it also raises
        ' SelectedIndexChanged, which saves the same index straight back.
        ComboIcon1.SelectedIndex = My.Settings.servernumber
        If My.Settings.startup = True Then
            strtupopen.Checked = True
        Else
            strtupopen.Checked = False
        End If
        ' With auto-protect on, the click is simulated during Load, so BackgroundWorker1 starts
        ' dialing before the form is shown, using whatever server the line above selected.
        If My.Settings.atoprotect = True Then
            autoprotect.Checked = True
            cnctbtn.PerformClick()
        Else
            autoprotect.Checked = False
        End If

        ' CreateSubKey also opens an existing key, so repeated starts reuse it. The key is then
        ' reopened writable to store the version shown in the about form, which
        ' updatecheck_RunWorkerCompleted compares with the downloaded version.
        stratupreg = Registry.CurrentUser.OpenSubKey("SOFTWARE", True).CreateSubKey("SurfOpenly")
        stratupreg.Close()
        stratupreg = Registry.CurrentUser.OpenSubKey("SOFTWARE\SurfOpenly", True)
        stratupreg.SetValue("ver", about.Label4.Text)
        stratupreg.Close()
        ' Started after the version value is written, so the completed handler finds that value
        ' already in place.
        updatecheck.RunWorkerAsync()
        If My.Settings.nevershowagain = False Then
            adblock.Show()
            adblock.BringToFront()
        End If

    End Sub
    Sub CheckForExistingInstance()
        ' Counts processes with this executable's name, including this one, so a count above one
        ' means another copy is running.
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            MsgBox("SurfOpenly is already running in background.", MsgBoxStyle.Exclamation)
            ' Hidden before End so the icon does not linger in the tray after the abrupt exit.
            NotifyIcon1.Visible = False
            End
        End If
    End Sub
    ''' <summary>
    ''' Set by BackgroundWorker1_DoWork when a dial fails or throws.
    ''' BackgroundWorker1_RunWorkerCompleted uses it to slide the error message in and then resets
    ''' it.
    ''' </summary>
    Dim errorcnct As Boolean = False
    ''' <summary>
    ''' True while a link is believed to be up. DoWork sets it, cnctchkr clears it on a failed ping,
    ''' and it gates the ping timer and the tick or cross icons.
    ''' </summary>
    Dim chkcnct As Boolean = False
    Private Sub cnctbtn_Click(sender As Object, e As EventArgs) Handles cnctbtn.Click
        ' X = 200 is where errtimer1 parks the error message, so a new attempt first slides any
        ' visible error back out.
        If status.Location.X = 200 Then
            errtimer2.Start()
        End If
        Try
            cnctngicon.Visible = True
            ' RunWorkerAsync throws while the worker is still busy. The empty Catch swallows that,
            ' so clicks during a connect or disconnect start nothing new.
            BackgroundWorker1.RunWorkerAsync()


        Catch ex As Exception
        End Try

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Try
            ' Runs for each completed document. GetElementById returns Nothing when the page has
            ' no element with that id, and the resulting exception is swallowed, so such pages are
            ' left alone.
            WebBrowser1.Document.GetElementById("button").InvokeMember("click")
        Catch
        End Try
    End Sub

    Private Sub ComboIcon1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboIcon1.SelectedIndexChanged
        If status.Location.X = 200 Then
            errtimer2.Start()
        End If
        TextBox1.Focus()
        ' Persists at once, so the choice survives a restart even if no connect follows. Load
        ' reads this value back into SelectedIndex.
        My.Settings.servernumber = ComboIcon1.SelectedIndex
        My.Settings.Save()
    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Ticks every 5000 ms while connected. A ping that throws or times out (returns False) resets
    ''' the UI to disconnected.
    ''' </summary>
    Private Sub cnctchkr_Tick(sender As Object, e As EventArgs) Handles cnctchkr.Tick
        Try
            If My.Computer.Network.Ping("www.Google.com") = False Then Throw New TimeoutException()
        Catch ex As Exception
            ' Only the UI is reset here, and no rasdial /d is run. With the caption back at
            ' Connect, the next click dials from scratch, and that path runs rasdial /d first.
            cnctbtn.Text = "Connect"
            prctionlabel.Text = "Freedom OFF"
            prctionlabel.ForeColor = Color.DarkOrange
            chkcnct = False
            ' chkcnct is cleared before panel1timer starts, so Panel1 comes back showing crosses.
            ' errtimer1 slides the error message in at the same time.
            panel1timer.Start()
            ComboIcon1.Enabled = True
            errtimer1.Start()
            cnctchkr.Stop()
        End Try

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' Restores the window and the taskbar button that FormClosing and minimizeapp_Click
        ' removed. The tray icon stays visible.
        Me.Show()
        Me.ShowInTaskbar = True
    End Sub

    Private Sub ShowAppToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowAppToolStripMenuItem.Click
        Me.Show()
        Me.ShowInTaskbar = True
    End Sub

    Private Sub QuitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitToolStripMenuItem.Click
        ' Quitting drops the link the way the Disconnect branch of BackgroundWorker1_DoWork does,
        ' but synchronously on the UI thread. It writes the batch, runs it hidden, waits, then
        ' removes the batch and the phonebook.
        File.WriteAllText((System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\disconnect.bat"), "rasdial/d")
        cnctbtn.Text = "Disconnecting..."
        Dim disco As New Process
        disco.StartInfo.FileName = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\disconnect.bat"
        disco.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        disco.Start()
        disco.WaitForExit()
        File.Delete(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\disconnect.bat")
        File.Delete(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk")
        disco.Close()
        ' Hidden first so the icon does not stay behind after the process ends abruptly.
        NotifyIcon1.Visible = False
        End

    End Sub

    Private Sub bubble_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs)
        about.Show()

    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' Recreated here as well as in Load, since every file below is written into this folder
        ' and it may have been removed while the app ran.
        If IO.Directory.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections") = False Then
            IO.Directory.CreateDirectory(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections")
        End If


        ' The button caption is the state. Connect dials, Disconnect hangs up, and the transient
        ' Connecting... or Disconnecting... captions fall through to Exit Sub, so a run started
        ' during a transition does nothing.
        If Me.cnctbtn.Text = "Connect" Then
            If ComboIcon1.SelectedItem.ToString() = "USA Server 1" = True Then
                ' Each branch writes two files, both overwritten on every connect. The first is a
                ' one-entry phonebook whose bracketed header is the entry name given to rasdial,
                ' with the device type and the server address in PhoneNumber. The second is a
                ' batch calling rasdial with that entry name, a user name, a password and the
                ' phonebook path, with its output redirected to log.txt. A selected text with no
                ' branch writes nothing new.
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=67.212.188.13")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " freevpn accounts /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "USA Server 2" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=206.190.129.237")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " websitevpn.com freevpn /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "USA Server 3" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=206.190.129.238")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " vpnip.net 2013 /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "USA Server 4" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=us.newipvpn.com")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " newipvpn.com 2013 /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "USA Server 5" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=69.60.121.29")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " freevpnaccess.com 2465 /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "USA Server 6" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=us.vpnonline.org")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " vpnonline.org freevpn /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "USA Server 7" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=us.mybestvpn.com")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " mybestvpn freevpn /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "USA Server 8" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=65.60.20.70")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " free free /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "USA Server 9" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=65.111.173.161")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " free 1234 /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "UK Server 1" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=83.170.115.92")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " freevpn accounts /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "UK Server 2" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=UKIPVPN.COM")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " ukipvpn.com freevpn /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "UK Server 3" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=uk.vpnonline.org")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " vpnonline.org freevpn /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "UK Server 4" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=83.170.84.216")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " freevpnaccess.com 2502 /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "UK Server 5" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=ukvpn.newfreevpn.com")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " free 1234 /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "UK Server 6" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=ukvpn.ufreevpn.com")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " ufreevpn.com free /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "Netherlands Server 1" = True Then
                ' This branch and Canada Server 1 use the SSTP miniport device line. The other
                ' branches use IKEv2.
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (SSTP)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=nl.freesstpvpn.com")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " vpn freesstp /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "Canada Server 1" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (SSTP)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=ca.vpnaccount.org")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " vpn free /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "Canada Server 2" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=cavpn.newfreevpn.com")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " free 1234 /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))

            ElseIf ComboIcon1.SelectedItem.ToString() = "Canada Server 3" = True Then
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk", "[SurfOpenly]" & vbCrLf & "MEDIA=rastapi" & vbCrLf & "Port=VPN2-0" & vbCrLf & "Device=WAN Miniport (IKEv2)" & vbCrLf & "DEVICE=vpn" & vbCrLf & "PhoneNumber=cavpn.ufreevpn.com")
                File.WriteAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat", "rasdial " & Chr(34) & "SurfOpenly" & Chr(34) & " ufreevpn.com free /phonebook:" & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk" & Chr(34) & " > " & Chr(34) & Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt" & Chr(34))


            End If

            ' Any existing RAS link is dropped, and the batch is waited for, before dialing. This
            ' closes a link to a previously chosen server first.
            File.WriteAllText((System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\disconnect.bat"), "rasdial /d")
            Dim rasdisconnect As New Process
            rasdisconnect.StartInfo.FileName = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\disconnect.bat"
            rasdisconnect.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            rasdisconnect.Start()
            rasdisconnect.WaitForExit()
            rasdisconnect.Close()


            Try

                cnctbtn.Text = "Connecting..."
                Dim connect As New Process
                connect.StartInfo.FileName = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat"
                connect.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                connect.Start()
                ' WaitForExit blocks the worker, not the UI, until rasdial finishes, so log.txt is
                ' complete before it is read.
                connect.WaitForExit()
                ' log.txt comes from the redirect inside connect.bat and is separate from the
                ' logs.txt made in Load. If it is missing, ReadAllText throws and the Catch below
                ' flags an error.
                Dim logreader As String = File.ReadAllText(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\log.txt")
                ' rasdial prints this phrase when a dial succeeds. Any other output, such as an
                ' error message, counts as failure.
                If logreader.Contains("Command completed successfully") = True Then

                    ComboIcon1.Enabled = False
                    cnctbtn.Text = "Disconnect"
                    prctionlabel.Text = "Freedom ONN"
                    prctionlabel.ForeColor = Color.YellowGreen
                    chkcnct = True
                    ' Only the batch is removed on success. The phonebook stays until disconnect
                    ' or quit deletes it.
                    File.Delete(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connect.bat")
                    ' Loads a page in the hidden browser, through the UI thread that owns it, once the
                    ' link is up. DocumentCompleted then clicks that page's button, if it has one.
                    If ComboIcon1.SelectedItem.ToString() = "Canada Server 2" Then
                        Me.Invoke(Sub() WebBrowser1.Navigate("http://ca.newfreevpn.com"))
                    ElseIf ComboIcon1.SelectedItem.ToString() = "UK Server 1" = True Then
                        Me.Invoke(Sub() WebBrowser1.Navigate("http://uk.newfreevpn.com/"))
                    ElseIf ComboIcon1.SelectedItem.ToString() = "Canada Server 3" = True Then
                        Me.Invoke(Sub() WebBrowser1.Navigate("http://ca.ufreevpn.com/"))
                    Else
                        Me.Invoke(Sub() WebBrowser1.Navigate("http://www.yahoo.com"))
                    End If
                    connect.Close()
                Else
                    ' The caption goes back to Connect so the next click retries, and errorcnct
                    ' makes RunWorkerCompleted slide the error message in.
                    errorcnct = True
                    cnctbtn.Text = "Connect"
                End If
                connect.Close()
            Catch ex As Exception
                ' Any exception while starting the batch or reading the log ends the same way as a
                ' failed dial.
                errorcnct = True
                cnctbtn.Text = "Connect"
            End Try
        ElseIf Me.cnctbtn.Text = "Disconnect" Then
            ' Disconnect branch. The batch and phonebook are deleted only after rasdial /d has
            ' exited, and chkcnct = False makes RunWorkerCompleted stop cnctchkr.
            File.WriteAllText((System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\disconnect.bat"), "rasdial/d")
            cnctbtn.Text = "Disconnecting..."
            Dim disco As New Process
            disco.StartInfo.FileName = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\disconnect.bat"
            disco.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            disco.Start()
            disco.WaitForExit()
            cnctbtn.Text = "Connect"
            prctionlabel.Text = "Freedom OFF"
            prctionlabel.ForeColor = Color.DarkOrange
            chkcnct = False
            ComboIcon1.Enabled = True
            File.Delete(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\disconnect.bat")
            File.Delete(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk")
            disco.Close()
        Else
            Exit Sub
        End If


    End Sub



    Private Sub prctionlabel_Click(sender As Object, e As EventArgs) Handles prctionlabel.Click

    End Sub

    ''' <summary>
    ''' Slides the error message right 50 pixels per tick until X is exactly 200. From -350, where
    ''' errtimer2 leaves it, that takes 11 moves (-300, -250, ..., 200). A start or step off this
    ''' 50-pixel grid would never equal 200.
    ''' </summary>
    Private Sub errtimer1_Tick(sender As Object, e As EventArgs) Handles errtimer1.Tick
        Dim loc As Point = status.Location
        If loc.X = 200 Then
            errtimer1.Stop()
            Exit Sub
        End If
        ' A tick skipped here is not lost. The timer keeps running and moves the message on a
        ' later tick once errtimer2 has stopped.
        If errtimer2.Enabled = False Then
            status.Location = New Point(status.Location.X + 50, status.Location.Y)
        End If
    End Sub

    ''' <summary>
    ''' Reverse of errtimer1: it slides the message from 200 back to -350 in 11 ticks and stops only
    ''' at exactly -350. errtimer1 waits for it, so it does not wait for errtimer1.
    ''' </summary>
    Private Sub errtimer2_Tick(sender As Object, e As EventArgs) Handles errtimer2.Tick
        Dim loc As Point = status.Location
        If loc.X = -350 Then
            errtimer2.Stop()
            Exit Sub
        End If
        status.Location = New Point(status.Location.X - 50, status.Location.Y)
    End Sub


    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Runs on the UI thread after DoWork returns and turns the flags DoWork left into timers
        ' and animations.
        cnctngicon.Visible = False
        ' cnctchkr polls only while a link is believed to be up.
        If chkcnct = True Then
            cnctchkr.Start()
        Else
            cnctchkr.Stop()
        End If
        If errorcnct = True Then
            errtimer1.Start()
            ' Cleared here so the next run starts without a stale error.
            errorcnct = False
        Else
            ' Success and disconnect both replay the Panel1 animation, which redraws the tick or
            ' cross icons from chkcnct.
            panel1timer.Start()
        End If
        ' Failed connects and completed disconnects both leave the caption at Connect. The first
        ' time that happens, Panel2 slides in and firstvisit is saved, so it is not shown again.
        If cnctbtn.Text = "Connect" Then
            If My.Settings.firstvisit = False Then
                My.Settings.firstvisit = True
                My.Settings.Save()
                panel2timer.Start()
            End If
        End If
    End Sub

    Private Sub minimizeapp_Click(sender As Object, e As EventArgs) Handles minimizeapp.Click
        ' Unlike FormClosing, this hides to the tray without changing WindowState.
        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(200)
        Me.Hide()
        Me.ShowInTaskbar = False
    End Sub

    Private Sub minimizeapp_MouseEnter(sender As Object, e As EventArgs) Handles minimizeapp.MouseEnter
        minimizeapp.Image = My.Resources.minimize2
    End Sub

    Private Sub minimizeapp_MouseLeave(sender As Object, e As EventArgs) Handles minimizeapp.MouseLeave
        minimizeapp.Image = My.Resources.minimize
    End Sub

    Private Sub prctionlabel_Paint(sender As Object, e As PaintEventArgs) Handles prctionlabel.Paint

    End Sub

    Private Sub main_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Left Then
            ismove = True
            ' posx/posy are client coordinates of the press. MouseMove also reports client
            ' coordinates and the form follows the pointer, so this offset stays fixed during the
            ' drag.
            posx = e.X
            posy = e.Y
        End If
    End Sub

    Private Sub main_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
        If ismove Then
            ' Adds how far the pointer moved from the press point. Pressed at (100, 20) and now at
            ' (110, 25), the form moves 10 right and 5 down, which puts the pointer back at (100,
            ' 20) in client terms.
            Me.Location = New Point(Me.Location.X + (e.X - posx), Me.Location.Y + (e.Y - posy))
        End If
    End Sub

    Private Sub main_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseUp
        If e.Button = MouseButtons.Left Then
            ismove = False
        End If
    End Sub

    Private Sub main_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Width - 1 and Height - 1 because DrawRectangle covers one pixel past its width and
        ' height. This keeps the border's right and bottom edges inside the form.
        Dim r As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        e.Graphics.DrawRectangle(Pens.Gray, r)
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Slides Panel1 up 10 pixels per tick until Y is exactly -70. It swaps the three status icons
    ''' and label colors there, then hands over to panel1timer2 to bring the panel back down.
    ''' </summary>
    Private Sub panel1timer_Tick(sender As Object, e As EventArgs) Handles panel1timer.Tick
        Dim loc As Point = Panel1.Location
        If loc.Y = -70 Then
            panel1timer.Stop()
            ' chkcnct is read at the turn, not when the timer started. Ticks are shown when
            ' connected, crosses otherwise.
            If chkcnct = True Then
                iph.Image = My.Resources.tick
                wbe.Image = My.Resources.tick
                fstv.Image = My.Resources.tick
                iphl.ForeColor = Color.DarkOrange
                wbel.ForeColor = Color.DarkOrange
                fstvl.ForeColor = Color.DarkOrange
            Else
                iph.Image = My.Resources.cross
                wbe.Image = My.Resources.cross
                fstv.Image = My.Resources.cross
                iphl.ForeColor = Color.DarkGray
                wbel.ForeColor = Color.DarkGray
                fstvl.ForeColor = Color.DarkGray
            End If

            panel1timer2.Start()
        Else
            Panel1.Location = New Point(Panel1.Location.X, Panel1.Location.Y - 10)
        End If
    End Sub

    Private Sub panel1timer2_Tick(sender As Object, e As EventArgs) Handles panel1timer2.Tick
        ' Stops at exactly Y = 30. From -70 that is 10 steps of 10 pixels, matching the 10 steps
        ' up from 30.
        If Panel1.Location.Y = 30 Then
            panel1timer2.Stop()
            Exit Sub
        End If
        Panel1.Location = New Point(Panel1.Location.X, Panel1.Location.Y + 10)
    End Sub

    Private Sub settingsmenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles settingsmenu.Opening

    End Sub

    Private Sub QuitAppToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitAppToolStripMenuItem.Click
        File.WriteAllText((System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\disconnect.bat"), "rasdial/d")
        cnctbtn.Text = "Disconnecting..."
        Dim disco As New Process
        disco.StartInfo.FileName = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\disconnect.bat"
        disco.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        disco.Start()
        disco.WaitForExit()
        File.Delete(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\disconnect.bat")
        File.Delete(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\SurfOpenly Connections\connection.pbk")
        disco.Close()
        NotifyIcon1.Visible = False
        End

    End Sub

    Private Sub settingsofapp_MouseDown(sender As Object, e As MouseEventArgs) Handles settingsofapp.MouseDown
        If e.Button = MouseButtons.Left Then
            ' Opens the menu at the button's top-left plus 12 pixels, in the form's client
            ' coordinates since Me is the owning control.
            settingsmenu.Show(Me, settingsofapp.Location.X + 12, settingsofapp.Location.Y + 12)
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        about.Show()
        about.BringToFront()
    End Sub

    Private Sub CheckForUpdatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        Try
            ' Launches the updater expected beside the executable. If the file is missing or fails
            ' to start, the exception is swallowed and the item does nothing.
            Process.Start(Application.StartupPath & "\soupdater.exe")

        Catch ex As Exception

        End Try
    End Sub


    Private Sub settingsofapp_Click(sender As Object, e As EventArgs) Handles settingsofapp.Click

    End Sub

    Private Sub settingsofapp_MouseEnter(sender As Object, e As EventArgs) Handles settingsofapp.MouseEnter
        settingsofapp.Image = My.Resources.settingshover
    End Sub

    Private Sub settingsofapp_MouseLeave(sender As Object, e As EventArgs) Handles settingsofapp.MouseLeave
        settingsofapp.Image = My.Resources.settingsnormal
    End Sub

    Private Sub strtupopen_Click(sender As Object, e As EventArgs) Handles strtupopen.Click
        If strtupopen.Checked = True Then
            My.Settings.startup = True
            My.Settings.Save()
            stratupreg = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            ' The Run value quotes the executable path and adds /MINIMIZED. Because the key is
            ' under HKCU, Windows runs it at logon for the current user only.
            stratupreg.SetValue("SurfOpenly", Chr(34) & Application.StartupPath & "\SurfOpenly.exe" & Chr(34) & "  /MINIMIZED")
        Else
            My.Settings.startup = False
            My.Settings.Save()
            stratupreg = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            ' Turning startup off writes an empty string under the same value name rather than
            ' removing the value.
            stratupreg.SetValue("SurfOpenly", "")
        End If
        stratupreg.Close()
    End Sub

    Private Sub autoprotect_Click(sender As Object, e As EventArgs) Handles autoprotect.Click
        ' Only the setting changes here. It takes effect at the next Load, which simulates a
        ' Connect click when it is true.
        If autoprotect.Checked = True Then
            My.Settings.atoprotect = True
            My.Settings.Save()
        Else
            My.Settings.atoprotect = False
            My.Settings.Save()
        End If
    End Sub

    Private Sub main_ParentChanged(sender As Object, e As EventArgs) Handles Me.ParentChanged

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub updatecheck_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles updatecheck.DoWork
        Try
            Dim downloader As New WebClient
            ' Any download failure leaves readver empty, which the completed handler treats as
            ' having no update information.
            readver = downloader.DownloadString("http://updates.example/soversion.txt")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub updatecheck_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles updatecheck.RunWorkerCompleted
        If (Not readver = "") Then
            stratupreg = Registry.CurrentUser.OpenSubKey("SOFTWARE\SurfOpenly", True)
            ' A plain string comparison with the version written in Load. Local 1.2 with
            ' downloaded 1.3 prompts, and downloaded 1.2 does not. Any other difference, including
            ' extra whitespace in the downloaded text, also prompts.
            If readver <> stratupreg.GetValue("ver") Then
                Dim ask As MsgBoxResult = MsgBox("A newer version (v " & readver & ") of this application is available." & vbCrLf & "Do you want to download?", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "Updates Available")
                If ask = MsgBoxResult.Yes Then
                    Try
                        Process.Start(Application.StartupPath & "\soupdater.exe")

                    Catch ex As Exception

                    End Try
                End If


            End If
            ' Closed whether or not the versions differed. The key is opened only inside this If,
            ' so there is nothing to close when no version was downloaded.
            stratupreg.Close()
        End If
    End Sub

    Private Sub FeedbackToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub FeedbackSuggestionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FeedbackSuggestionsToolStripMenuItem.Click
        feedback.Show()
        feedback.BringToFront()
    End Sub

    Private Sub panel2timer_Tick(sender As Object, e As EventArgs) Handles panel2timer.Tick
        ' Slides Panel2 right 50 pixels per tick until X is exactly 0. From -350 that takes 7
        ' ticks.
        If Panel2.Location.X = 0 Then
            panel2timer.Stop()
            Exit Sub
        End If
        Panel2.Location = New Point(Panel2.Location.X + 50, Panel2.Location.Y)
    End Sub

    Private Sub PictureBox2_Click_1(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' Starts the reverse slide of Panel2.
        panel2timer2.Start()
    End Sub

    Private Sub panel2timer2_Tick(sender As Object, e As EventArgs) Handles panel2timer2.Tick
        ' Stops at exactly X = -350, which is 7 ticks of 50 pixels from 0.
        If Panel2.Location.X = -350 Then
            panel2timer2.Stop()
            Exit Sub
        End If
        Panel2.Location = New Point(Panel2.Location.X - 50, Panel2.Location.Y)

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        feedback.Show()
        feedback.BringToFront()
    End Sub

    Public newpassentered As Boolean = False

    Private Sub AdblockPlusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdblockPlusToolStripMenuItem.Click
        ' Also shown by Load on each start while the nevershowagain setting is false.
        adblock.Show()
        adblock.BringToFront()
    End Sub
End Class
