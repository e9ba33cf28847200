<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.status = New System.Windows.Forms.Label()
        Me.cnctbtn = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.cnctchkr = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.notificationcontext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowAppToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Process1 = New System.Diagnostics.Process()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.iphl = New System.Windows.Forms.Label()
        Me.wbel = New System.Windows.Forms.Label()
        Me.fstvl = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.fstv = New System.Windows.Forms.PictureBox()
        Me.wbe = New System.Windows.Forms.PictureBox()
        Me.iph = New System.Windows.Forms.PictureBox()
        Me.prctionlabel = New System.Windows.Forms.Label()
        Me.errtimer1 = New System.Windows.Forms.Timer(Me.components)
        Me.errtimer2 = New System.Windows.Forms.Timer(Me.components)
        Me.panel1timer = New System.Windows.Forms.Timer(Me.components)
        Me.panel1timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.settingsmenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.strtupopen = New System.Windows.Forms.ToolStripMenuItem()
        Me.autoprotect = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdblockPlusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FeedbackSuggestionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitAppToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.updatecheck = New System.ComponentModel.BackgroundWorker()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.panel2timer = New System.Windows.Forms.Timer(Me.components)
        Me.panel2timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboIcon1 = New SurfOpenly.ComboIcon()
        Me.minimizeapp = New System.Windows.Forms.PictureBox()
        Me.settingsofapp = New System.Windows.Forms.PictureBox()
        Me.cnctngicon = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.notificationcontext.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.fstv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wbe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.settingsmenu.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.minimizeapp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.settingsofapp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cnctngicon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "GB - Copy.png")
        Me.ImageList1.Images.SetKeyName(1, "US.png")
        Me.ImageList1.Images.SetKeyName(2, "CA.png")
        Me.ImageList1.Images.SetKeyName(3, "NL.png")
        Me.ImageList1.Images.SetKeyName(4, "eu.png")
        '
        'status
        '
        Me.status.AutoSize = True
        Me.status.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.status.ForeColor = System.Drawing.Color.OrangeRed
        Me.status.Location = New System.Drawing.Point(-350, 281)
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(340, 14)
        Me.status.TabIndex = 1
        Me.status.Text = " Unable to connect, either your internet connection or server is down"
        '
        'cnctbtn
        '
        Me.cnctbtn.BackColor = System.Drawing.Color.White
        Me.cnctbtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cnctbtn.FlatAppearance.BorderColor = System.Drawing.Color.YellowGreen
        Me.cnctbtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.cnctbtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.cnctbtn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cnctbtn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cnctbtn.ForeColor = System.Drawing.Color.YellowGreen
        Me.cnctbtn.Location = New System.Drawing.Point(311, 227)
        Me.cnctbtn.Name = "cnctbtn"
        Me.cnctbtn.Size = New System.Drawing.Size(123, 28)
        Me.cnctbtn.TabIndex = 3
        Me.cnctbtn.Text = "Connect"
        Me.cnctbtn.UseVisualStyleBackColor = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(408, 350)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(55, 30)
        Me.WebBrowser1.TabIndex = 32
        Me.WebBrowser1.Visible = False
        '
        'cnctchkr
        '
        Me.cnctchkr.Interval = 5000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.BalloonTipText = "Working in background"
        Me.NotifyIcon1.BalloonTipTitle = "SurfOpenly"
        Me.NotifyIcon1.ContextMenuStrip = Me.notificationcontext
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "SurfOpenly"
        Me.NotifyIcon1.Visible = True
        '
        'notificationcontext
        '
        Me.notificationcontext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowAppToolStripMenuItem, Me.QuitToolStripMenuItem})
        Me.notificationcontext.Name = "notificationcontext"
        Me.notificationcontext.Size = New System.Drawing.Size(148, 88)
        '
        'ShowAppToolStripMenuItem
        '
        Me.ShowAppToolStripMenuItem.Image = CType(resources.GetObject("ShowAppToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ShowAppToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ShowAppToolStripMenuItem.Name = "ShowAppToolStripMenuItem"
        Me.ShowAppToolStripMenuItem.Size = New System.Drawing.Size(147, 42)
        Me.ShowAppToolStripMenuItem.Text = "Show App"
        '
        'QuitToolStripMenuItem
        '
        Me.QuitToolStripMenuItem.Image = CType(resources.GetObject("QuitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.QuitToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
        Me.QuitToolStripMenuItem.Size = New System.Drawing.Size(147, 42)
        Me.QuitToolStripMenuItem.Text = "Quit"
        '
        'Process1
        '
        Me.Process1.StartInfo.Domain = ""
        Me.Process1.StartInfo.LoadUserProfile = False
        Me.Process1.StartInfo.Password = Nothing
        Me.Process1.StartInfo.StandardErrorEncoding = Nothing
        Me.Process1.StartInfo.StandardOutputEncoding = Nothing
        Me.Process1.StartInfo.UserName = ""
        Me.Process1.SynchronizingObject = Me
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'iphl
        '
        Me.iphl.AutoSize = True
        Me.iphl.Font = New System.Drawing.Font("Calibri", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iphl.ForeColor = System.Drawing.Color.DarkGray
        Me.iphl.Location = New System.Drawing.Point(94, 15)
        Me.iphl.Name = "iphl"
        Me.iphl.Size = New System.Drawing.Size(128, 36)
        Me.iphl.TabIndex = 38
        Me.iphl.Text = "IP Hidden"
        '
        'wbel
        '
        Me.wbel.AutoSize = True
        Me.wbel.Font = New System.Drawing.Font("Calibri", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wbel.ForeColor = System.Drawing.Color.DarkGray
        Me.wbel.Location = New System.Drawing.Point(298, 15)
        Me.wbel.Name = "wbel"
        Me.wbel.Size = New System.Drawing.Size(201, 36)
        Me.wbel.TabIndex = 40
        Me.wbel.Text = "Web Encryption"
        '
        'fstvl
        '
        Me.fstvl.AutoSize = True
        Me.fstvl.Font = New System.Drawing.Font("Calibri", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fstvl.ForeColor = System.Drawing.Color.DarkGray
        Me.fstvl.Location = New System.Drawing.Point(575, 15)
        Me.fstvl.Name = "fstvl"
        Me.fstvl.Size = New System.Drawing.Size(119, 36)
        Me.fstvl.TabIndex = 42
        Me.fstvl.Text = "Fast VPN"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.fstvl)
        Me.Panel1.Controls.Add(Me.fstv)
        Me.Panel1.Controls.Add(Me.wbel)
        Me.Panel1.Controls.Add(Me.wbe)
        Me.Panel1.Controls.Add(Me.iphl)
        Me.Panel1.Controls.Add(Me.iph)
        Me.Panel1.Location = New System.Drawing.Point(7, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(703, 70)
        Me.Panel1.TabIndex = 43
        '
        'fstv
        '
        Me.fstv.Image = CType(resources.GetObject("fstv.Image"), System.Drawing.Image)
        Me.fstv.Location = New System.Drawing.Point(505, 3)
        Me.fstv.Name = "fstv"
        Me.fstv.Size = New System.Drawing.Size(64, 64)
        Me.fstv.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.fstv.TabIndex = 41
        Me.fstv.TabStop = False
        '
        'wbe
        '
        Me.wbe.Image = CType(resources.GetObject("wbe.Image"), System.Drawing.Image)
        Me.wbe.Location = New System.Drawing.Point(228, 3)
        Me.wbe.Name = "wbe"
        Me.wbe.Size = New System.Drawing.Size(64, 64)
        Me.wbe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.wbe.TabIndex = 39
        Me.wbe.TabStop = False
        '
        'iph
        '
        Me.iph.Image = CType(resources.GetObject("iph.Image"), System.Drawing.Image)
        Me.iph.Location = New System.Drawing.Point(24, 3)
        Me.iph.Name = "iph"
        Me.iph.Size = New System.Drawing.Size(64, 64)
        Me.iph.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.iph.TabIndex = 37
        Me.iph.TabStop = False
        '
        'prctionlabel
        '
        Me.prctionlabel.AutoSize = True
        Me.prctionlabel.Font = New System.Drawing.Font("Arial", 42.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prctionlabel.ForeColor = System.Drawing.Color.DarkOrange
        Me.prctionlabel.Location = New System.Drawing.Point(182, 139)
        Me.prctionlabel.Name = "prctionlabel"
        Me.prctionlabel.Size = New System.Drawing.Size(389, 65)
        Me.prctionlabel.TabIndex = 44
        Me.prctionlabel.Text = "Freedom OFF"
        '
        'errtimer1
        '
        Me.errtimer1.Interval = 1
        '
        'errtimer2
        '
        Me.errtimer2.Interval = 1
        '
        'panel1timer
        '
        Me.panel1timer.Interval = 1
        '
        'panel1timer2
        '
        Me.panel1timer2.Interval = 1
        '
        'settingsmenu
        '
        Me.settingsmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.strtupopen, Me.autoprotect, Me.AdblockPlusToolStripMenuItem, Me.FeedbackSuggestionsToolStripMenuItem, Me.CheckForUpdatesToolStripMenuItem, Me.AboutToolStripMenuItem, Me.QuitAppToolStripMenuItem})
        Me.settingsmenu.Name = "settingsmenu"
        Me.settingsmenu.Size = New System.Drawing.Size(221, 158)
        '
        'strtupopen
        '
        Me.strtupopen.CheckOnClick = True
        Me.strtupopen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.strtupopen.Name = "strtupopen"
        Me.strtupopen.Size = New System.Drawing.Size(220, 22)
        Me.strtupopen.Text = "Run at Windows Startup"
        '
        'autoprotect
        '
        Me.autoprotect.CheckOnClick = True
        Me.autoprotect.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.autoprotect.Name = "autoprotect"
        Me.autoprotect.Size = New System.Drawing.Size(220, 22)
        Me.autoprotect.Text = "Auto Protect at App Startup"
        '
        'AdblockPlusToolStripMenuItem
        '
        Me.AdblockPlusToolStripMenuItem.Name = "AdblockPlusToolStripMenuItem"
        Me.AdblockPlusToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.AdblockPlusToolStripMenuItem.Text = "Adblock Plus"
        '
        'FeedbackSuggestionsToolStripMenuItem
        '
        Me.FeedbackSuggestionsToolStripMenuItem.Name = "FeedbackSuggestionsToolStripMenuItem"
        Me.FeedbackSuggestionsToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.FeedbackSuggestionsToolStripMenuItem.Text = "Feedback && Suggestions"
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for Updates"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'QuitAppToolStripMenuItem
        '
        Me.QuitAppToolStripMenuItem.Name = "QuitAppToolStripMenuItem"
        Me.QuitAppToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.QuitAppToolStripMenuItem.Text = "Quit App"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox1.ForeColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(304, 356)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(36, 13)
        Me.TextBox1.TabIndex = 47
        '
        'updatecheck
        '
        Me.updatecheck.WorkerReportsProgress = True
        Me.updatecheck.WorkerSupportsCancellation = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Location = New System.Drawing.Point(-350, 269)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(339, 36)
        Me.Panel2.TabIndex = 48
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.YellowGreen
        Me.Label2.Location = New System.Drawing.Point(3, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(241, 17)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Please give us a feedback. Click Me"
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(311, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(29, 30)
        Me.PictureBox2.TabIndex = 49
        Me.PictureBox2.TabStop = False
        '
        'panel2timer
        '
        Me.panel2timer.Interval = 1
        '
        'panel2timer2
        '
        Me.panel2timer2.Interval = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(6, 323)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(339, 46)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(137, 320)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 16)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Servers"
        '
        'ComboIcon1
        '
        Me.ComboIcon1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboIcon1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboIcon1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboIcon1.FormattingEnabled = True
        Me.ComboIcon1.ImageList = Me.ImageList1
        Me.ComboIcon1.ItemHeight = 21
        Me.ComboIcon1.Location = New System.Drawing.Point(12, 353)
        Me.ComboIcon1.Name = "ComboIcon1"
        Me.ComboIcon1.Size = New System.Drawing.Size(328, 27)
        Me.ComboIcon1.TabIndex = 0
        '
        'minimizeapp
        '
        Me.minimizeapp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.minimizeapp.Image = CType(resources.GetObject("minimizeapp.Image"), System.Drawing.Image)
        Me.minimizeapp.Location = New System.Drawing.Point(701, 2)
        Me.minimizeapp.Name = "minimizeapp"
        Me.minimizeapp.Size = New System.Drawing.Size(24, 24)
        Me.minimizeapp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.minimizeapp.TabIndex = 45
        Me.minimizeapp.TabStop = False
        '
        'settingsofapp
        '
        Me.settingsofapp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.settingsofapp.Image = CType(resources.GetObject("settingsofapp.Image"), System.Drawing.Image)
        Me.settingsofapp.Location = New System.Drawing.Point(7, 3)
        Me.settingsofapp.Name = "settingsofapp"
        Me.settingsofapp.Size = New System.Drawing.Size(25, 25)
        Me.settingsofapp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.settingsofapp.TabIndex = 46
        Me.settingsofapp.TabStop = False
        '
        'cnctngicon
        '
        Me.cnctngicon.Image = CType(resources.GetObject("cnctngicon.Image"), System.Drawing.Image)
        Me.cnctngicon.Location = New System.Drawing.Point(440, 227)
        Me.cnctngicon.Name = "cnctngicon"
        Me.cnctngicon.Size = New System.Drawing.Size(37, 28)
        Me.cnctngicon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.cnctngicon.TabIndex = 43
        Me.cnctngicon.TabStop = False
        Me.cnctngicon.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(469, 347)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(256, 43)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(727, 392)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.minimizeapp)
        Me.Controls.Add(Me.settingsofapp)
        Me.Controls.Add(Me.cnctngicon)
        Me.Controls.Add(Me.ComboIcon1)
        Me.Controls.Add(Me.status)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.cnctbtn)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.prctionlabel)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "main"
        Me.Text = "SurfOpenly - Free VPN"
        Me.notificationcontext.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.fstv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wbe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.settingsmenu.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.minimizeapp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.settingsofapp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cnctngicon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ComboIcon1 As SurfOpenly.ComboIcon
    Friend WithEvents status As System.Windows.Forms.Label
    Friend WithEvents cnctbtn As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents cnctchkr As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents notificationcontext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowAppToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Process1 As System.Diagnostics.Process
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents iph As System.Windows.Forms.PictureBox
    Friend WithEvents iphl As System.Windows.Forms.Label
    Friend WithEvents wbel As System.Windows.Forms.Label
    Friend WithEvents wbe As System.Windows.Forms.PictureBox
    Friend WithEvents fstvl As System.Windows.Forms.Label
    Friend WithEvents fstv As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents prctionlabel As System.Windows.Forms.Label
    Friend WithEvents errtimer1 As System.Windows.Forms.Timer
    Friend WithEvents errtimer2 As System.Windows.Forms.Timer
    Friend WithEvents cnctngicon As System.Windows.Forms.PictureBox
    Friend WithEvents minimizeapp As System.Windows.Forms.PictureBox
    Friend WithEvents panel1timer As System.Windows.Forms.Timer
    Friend WithEvents panel1timer2 As System.Windows.Forms.Timer
    Friend WithEvents settingsofapp As System.Windows.Forms.PictureBox
    Friend WithEvents settingsmenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents strtupopen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents autoprotect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitAppToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents updatecheck As System.ComponentModel.BackgroundWorker
    Friend WithEvents FeedbackSuggestionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents panel2timer As System.Windows.Forms.Timer
    Friend WithEvents panel2timer2 As System.Windows.Forms.Timer
    Friend WithEvents AdblockPlusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
