<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class feedback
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(feedback))
        Me.uname = New System.Windows.Forms.TextBox()
        Me.email = New System.Windows.Forms.TextBox()
        Me.msg = New System.Windows.Forms.TextBox()
        Me.sendbtn = New System.Windows.Forms.PictureBox()
        Me.sendtimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mailsender = New System.ComponentModel.BackgroundWorker()
        Me.mailsending = New System.Windows.Forms.PictureBox()
        CType(Me.sendbtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mailsending, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uname
        '
        Me.uname.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uname.ForeColor = System.Drawing.Color.LightGray
        Me.uname.Location = New System.Drawing.Point(12, 12)
        Me.uname.Name = "uname"
        Me.uname.Size = New System.Drawing.Size(389, 32)
        Me.uname.TabIndex = 0
        Me.uname.Text = "Name"
        '
        'email
        '
        Me.email.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.email.ForeColor = System.Drawing.Color.LightGray
        Me.email.Location = New System.Drawing.Point(12, 50)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(389, 32)
        Me.email.TabIndex = 1
        Me.email.Text = "Email"
        '
        'msg
        '
        Me.msg.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.msg.ForeColor = System.Drawing.Color.LightGray
        Me.msg.Location = New System.Drawing.Point(12, 88)
        Me.msg.Multiline = True
        Me.msg.Name = "msg"
        Me.msg.Size = New System.Drawing.Size(389, 110)
        Me.msg.TabIndex = 2
        Me.msg.Text = "Feedback or Suggestion"
        '
        'sendbtn
        '
        Me.sendbtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.sendbtn.Image = CType(resources.GetObject("sendbtn.Image"), System.Drawing.Image)
        Me.sendbtn.Location = New System.Drawing.Point(150, 204)
        Me.sendbtn.Name = "sendbtn"
        Me.sendbtn.Size = New System.Drawing.Size(100, 50)
        Me.sendbtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.sendbtn.TabIndex = 3
        Me.sendbtn.TabStop = False
        '
        'sendtimer
        '
        Me.sendtimer.Interval = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.YellowGreen
        Me.Label1.Location = New System.Drawing.Point(78, 222)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(263, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Thank you. We'll make contact with your shortly."
        Me.Label1.Visible = False
        '
        'mailsender
        '
        Me.mailsender.WorkerReportsProgress = True
        Me.mailsender.WorkerSupportsCancellation = True
        '
        'mailsending
        '
        Me.mailsending.Image = CType(resources.GetObject("mailsending.Image"), System.Drawing.Image)
        Me.mailsending.Location = New System.Drawing.Point(109, 204)
        Me.mailsending.Name = "mailsending"
        Me.mailsending.Size = New System.Drawing.Size(37, 50)
        Me.mailsending.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.mailsending.TabIndex = 44
        Me.mailsending.TabStop = False
        Me.mailsending.Visible = False
        '
        'feedback
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(413, 261)
        Me.Controls.Add(Me.mailsending)
        Me.Controls.Add(Me.sendbtn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.msg)
        Me.Controls.Add(Me.email)
        Me.Controls.Add(Me.uname)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "feedback"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Feedback"
        CType(Me.sendbtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mailsending, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uname As System.Windows.Forms.TextBox
    Friend WithEvents email As System.Windows.Forms.TextBox
    Friend WithEvents msg As System.Windows.Forms.TextBox
    Friend WithEvents sendbtn As System.Windows.Forms.PictureBox
    Friend WithEvents sendtimer As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mailsender As System.ComponentModel.BackgroundWorker
    Friend WithEvents mailsending As System.Windows.Forms.PictureBox
End Class
