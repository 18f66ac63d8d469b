<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChatWindowFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        'Not from the finalizer, which must not touch the window
        If disposing Then HideMe()
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChatWindowFrm))
        Me.ChatText = New System.Windows.Forms.RichTextBox()
        Me.ChatSendBtn = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.SendFIleToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.BuzzToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ScrnShareToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserInfo = New System.Windows.Forms.PictureBox()
        Me.StatusPic = New System.Windows.Forms.PictureBox()
        Me.MinChat = New System.Windows.Forms.PictureBox()
        Me.CloseChat = New System.Windows.Forms.PictureBox()
        Me.HawkUserTitle = New System.Windows.Forms.Label()
        Me.HawkUserName = New System.Windows.Forms.Label()
        Me.ComputerName = New System.Windows.Forms.Label()
        Me.IPAddress = New System.Windows.Forms.Label()
        Me.UserStatuslbl = New System.Windows.Forms.Label()
        Me.Comp = New System.Windows.Forms.Label()
        Me.IP = New System.Windows.Forms.Label()
        Me.Status = New System.Windows.Forms.Label()
        Me.DisplayPict = New System.Windows.Forms.PictureBox()
        Me.ToolPanel = New System.Windows.Forms.Panel()
        Me.PictPanel = New System.Windows.Forms.Panel()
        Me.ChatTextControl1 = New ChatTextControl()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.UserInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinChat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CloseChat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DisplayPict, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChatText
        '
        Me.ChatText.AllowDrop = True
        Me.ChatText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChatText.ForeColor = System.Drawing.Color.Teal
        Me.ChatText.Location = New System.Drawing.Point(16, 328)
        Me.ChatText.MaxLength = 2500
        Me.ChatText.Name = "ChatText"
        Me.ChatText.Size = New System.Drawing.Size(461, 57)
        Me.ChatText.TabIndex = 0
        Me.ChatText.Text = ""
        '
        'ChatSendBtn
        '
        Me.ChatSendBtn.Enabled = False
        Me.ChatSendBtn.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ChatSendBtn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.MediumTurquoise
        Me.ChatSendBtn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PaleTurquoise
        Me.ChatSendBtn.Location = New System.Drawing.Point(498, 328)
        Me.ChatSendBtn.Name = "ChatSendBtn"
        Me.ChatSendBtn.Size = New System.Drawing.Size(81, 44)
        Me.ChatSendBtn.TabIndex = 1
        Me.ChatSendBtn.Text = "Send"
        Me.ChatSendBtn.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendFIleToolStripButton, Me.BuzzToolStripButton, Me.ScrnShareToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(6, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(582, 31)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'SendFIleToolStripButton
        '
        Me.SendFIleToolStripButton.Image = My.Resources.Resources.Send_File
        Me.SendFIleToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SendFIleToolStripButton.Name = "SendFIleToolStripButton"
        Me.SendFIleToolStripButton.Size = New System.Drawing.Size(88, 28)
        Me.SendFIleToolStripButton.Text = "Send File"
        '
        'BuzzToolStripButton
        '
        Me.BuzzToolStripButton.Image = My.Resources.Resources.Buzz
        Me.BuzzToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BuzzToolStripButton.Name = "BuzzToolStripButton"
        Me.BuzzToolStripButton.Size = New System.Drawing.Size(62, 28)
        Me.BuzzToolStripButton.Text = "Buzz"
        '
        'ScrnShareToolStripButton
        '
        Me.ScrnShareToolStripButton.Image = My.Resources.Resources.Screen_Sharing
        Me.ScrnShareToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ScrnShareToolStripButton.Name = "ScrnShareToolStripButton"
        Me.ScrnShareToolStripButton.Size = New System.Drawing.Size(112, 28)
        Me.ScrnShareToolStripButton.Text = "Share Screen"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.SelectAllToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(123, 92)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'UserInfo
        '
        Me.UserInfo.BackColor = System.Drawing.Color.Transparent
        Me.UserInfo.Image = My.Resources.Resources.Info
        Me.UserInfo.Location = New System.Drawing.Point(415, 28)
        Me.UserInfo.Name = "UserInfo"
        Me.UserInfo.Size = New System.Drawing.Size(165, 250)
        Me.UserInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.UserInfo.TabIndex = 26
        Me.UserInfo.TabStop = False
        '
        'StatusPic
        '
        Me.StatusPic.BackColor = System.Drawing.Color.Transparent
        Me.StatusPic.Location = New System.Drawing.Point(22, 4)
        Me.StatusPic.Name = "StatusPic"
        Me.StatusPic.Size = New System.Drawing.Size(32, 32)
        Me.StatusPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.StatusPic.TabIndex = 21
        Me.StatusPic.TabStop = False
        '
        'MinChat
        '
        Me.MinChat.BackColor = System.Drawing.Color.Transparent
        Me.MinChat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MinChat.Image = My.Resources.Resources.Min_btn
        Me.MinChat.Location = New System.Drawing.Point(546, 1)
        Me.MinChat.Name = "MinChat"
        Me.MinChat.Size = New System.Drawing.Size(15, 15)
        Me.MinChat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.MinChat.TabIndex = 30
        Me.MinChat.TabStop = False
        '
        'CloseChat
        '
        Me.CloseChat.BackColor = System.Drawing.Color.Transparent
        Me.CloseChat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseChat.Image = My.Resources.Resources.Closebtn
        Me.CloseChat.Location = New System.Drawing.Point(564, 1)
        Me.CloseChat.Name = "CloseChat"
        Me.CloseChat.Size = New System.Drawing.Size(15, 15)
        Me.CloseChat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CloseChat.TabIndex = 29
        Me.CloseChat.TabStop = False
        '
        'HawkUserTitle
        '
        Me.HawkUserTitle.AutoSize = True
        Me.HawkUserTitle.BackColor = System.Drawing.Color.Transparent
        Me.HawkUserTitle.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HawkUserTitle.ForeColor = System.Drawing.Color.White
        Me.HawkUserTitle.Location = New System.Drawing.Point(56, 5)
        Me.HawkUserTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.HawkUserTitle.Name = "HawkUserTitle"
        Me.HawkUserTitle.Size = New System.Drawing.Size(122, 29)
        Me.HawkUserTitle.TabIndex = 31
        Me.HawkUserTitle.Text = "Hawk User"
        '
        'HawkUserName
        '
        Me.HawkUserName.AutoEllipsis = True
        Me.HawkUserName.BackColor = System.Drawing.Color.Transparent
        Me.HawkUserName.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HawkUserName.ForeColor = System.Drawing.Color.Teal
        Me.HawkUserName.Location = New System.Drawing.Point(427, 38)
        Me.HawkUserName.Margin = New System.Windows.Forms.Padding(0)
        Me.HawkUserName.Name = "HawkUserName"
        Me.HawkUserName.Size = New System.Drawing.Size(143, 29)
        Me.HawkUserName.TabIndex = 33
        Me.HawkUserName.Text = "Hawk User"
        '
        'ComputerName
        '
        Me.ComputerName.AutoEllipsis = True
        Me.ComputerName.BackColor = System.Drawing.Color.Transparent
        Me.ComputerName.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComputerName.ForeColor = System.Drawing.Color.Teal
        Me.ComputerName.Location = New System.Drawing.Point(420, 172)
        Me.ComputerName.Margin = New System.Windows.Forms.Padding(0)
        Me.ComputerName.Name = "ComputerName"
        Me.ComputerName.Size = New System.Drawing.Size(143, 17)
        Me.ComputerName.TabIndex = 11
        Me.ComputerName.Text = "Computer Name"
        '
        'IPAddress
        '
        Me.IPAddress.AutoEllipsis = True
        Me.IPAddress.BackColor = System.Drawing.Color.Transparent
        Me.IPAddress.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IPAddress.ForeColor = System.Drawing.Color.Teal
        Me.IPAddress.Location = New System.Drawing.Point(420, 206)
        Me.IPAddress.Margin = New System.Windows.Forms.Padding(0)
        Me.IPAddress.Name = "IPAddress"
        Me.IPAddress.Size = New System.Drawing.Size(143, 17)
        Me.IPAddress.TabIndex = 13
        Me.IPAddress.Text = "IP Address"
        '
        'UserStatuslbl
        '
        Me.UserStatuslbl.AutoEllipsis = True
        Me.UserStatuslbl.BackColor = System.Drawing.Color.Transparent
        Me.UserStatuslbl.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserStatuslbl.ForeColor = System.Drawing.Color.Teal
        Me.UserStatuslbl.Location = New System.Drawing.Point(420, 240)
        Me.UserStatuslbl.Margin = New System.Windows.Forms.Padding(0)
        Me.UserStatuslbl.Name = "UserStatuslbl"
        Me.UserStatuslbl.Size = New System.Drawing.Size(143, 17)
        Me.UserStatuslbl.TabIndex = 15
        Me.UserStatuslbl.Text = "Status"
        '
        'Comp
        '
        Me.Comp.AutoEllipsis = True
        Me.Comp.BackColor = System.Drawing.Color.Transparent
        Me.Comp.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comp.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.Comp.Location = New System.Drawing.Point(449, 188)
        Me.Comp.Margin = New System.Windows.Forms.Padding(0)
        Me.Comp.Name = "Comp"
        Me.Comp.Size = New System.Drawing.Size(114, 17)
        Me.Comp.TabIndex = 12
        Me.Comp.Text = "Comp"
        Me.Comp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'IP
        '
        Me.IP.AutoEllipsis = True
        Me.IP.BackColor = System.Drawing.Color.Transparent
        Me.IP.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IP.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.IP.Location = New System.Drawing.Point(449, 222)
        Me.IP.Margin = New System.Windows.Forms.Padding(0)
        Me.IP.Name = "IP"
        Me.IP.Size = New System.Drawing.Size(114, 17)
        Me.IP.TabIndex = 14
        Me.IP.Text = "IP"
        Me.IP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Status
        '
        Me.Status.AutoEllipsis = True
        Me.Status.BackColor = System.Drawing.Color.Transparent
        Me.Status.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.Status.Location = New System.Drawing.Point(449, 256)
        Me.Status.Margin = New System.Windows.Forms.Padding(0)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(112, 17)
        Me.Status.TabIndex = 16
        Me.Status.Text = "Status"
        Me.Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DisplayPict
        '
        Me.DisplayPict.Location = New System.Drawing.Point(452, 67)
        Me.DisplayPict.Name = "DisplayPict"
        Me.DisplayPict.Size = New System.Drawing.Size(96, 96)
        Me.DisplayPict.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.DisplayPict.TabIndex = 35
        Me.DisplayPict.TabStop = False
        '
        'ToolPanel
        '
        Me.ToolPanel.Controls.Add(Me.ToolStrip1)
        Me.ToolPanel.Location = New System.Drawing.Point(12, 294)
        Me.ToolPanel.Name = "ToolPanel"
        Me.ToolPanel.Size = New System.Drawing.Size(563, 30)
        Me.ToolPanel.TabIndex = 36
        '
        'PictPanel
        '
        Me.PictPanel.BackColor = System.Drawing.Color.Teal
        Me.PictPanel.Location = New System.Drawing.Point(450, 65)
        Me.PictPanel.Name = "PictPanel"
        Me.PictPanel.Size = New System.Drawing.Size(100, 100)
        Me.PictPanel.TabIndex = 37
        '
        'ChatTextControl1
        '
        Me.ChatTextControl1.BackColor = System.Drawing.Color.Teal
        Me.ChatTextControl1.Location = New System.Drawing.Point(13, 43)
        Me.ChatTextControl1.Name = "ChatTextControl1"
        Me.ChatTextControl1.Size = New System.Drawing.Size(396, 248)
        Me.ChatTextControl1.TabIndex = 0
        '
        'ChatWindowFrm
        '
        Me.AcceptButton = Me.ChatSendBtn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.BackgroundImage = My.Resources.Resources.ChatWindowImg
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.ChatTextControl1)
        Me.Controls.Add(Me.DisplayPict)
        Me.Controls.Add(Me.PictPanel)
        Me.Controls.Add(Me.ToolPanel)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.UserStatuslbl)
        Me.Controls.Add(Me.IP)
        Me.Controls.Add(Me.Comp)
        Me.Controls.Add(Me.IPAddress)
        Me.Controls.Add(Me.ComputerName)
        Me.Controls.Add(Me.HawkUserName)
        Me.Controls.Add(Me.HawkUserTitle)
        Me.Controls.Add(Me.MinChat)
        Me.Controls.Add(Me.CloseChat)
        Me.Controls.Add(Me.StatusPic)
        Me.Controls.Add(Me.ChatSendBtn)
        Me.Controls.Add(Me.ChatText)
        Me.Controls.Add(Me.UserInfo)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Teal
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(600, 400)
        Me.Name = "ChatWindowFrm"
        Me.Text = "Hawk Chat Window"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.UserInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinChat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CloseChat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DisplayPict, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ChatText As System.Windows.Forms.RichTextBox
    Friend WithEvents ChatSendBtn As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SendFIleToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BuzzToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserInfo As System.Windows.Forms.PictureBox
    Friend WithEvents StatusPic As System.Windows.Forms.PictureBox
    Friend WithEvents MinChat As System.Windows.Forms.PictureBox
    Friend WithEvents CloseChat As System.Windows.Forms.PictureBox
    Friend WithEvents HawkUserTitle As System.Windows.Forms.Label
    Friend WithEvents HawkUserName As System.Windows.Forms.Label
    Friend WithEvents ComputerName As System.Windows.Forms.Label
    Friend WithEvents IPAddress As System.Windows.Forms.Label
    Friend WithEvents UserStatuslbl As System.Windows.Forms.Label
    Friend WithEvents Comp As System.Windows.Forms.Label
    Friend WithEvents IP As System.Windows.Forms.Label
    Friend WithEvents Status As System.Windows.Forms.Label
    Friend WithEvents DisplayPict As System.Windows.Forms.PictureBox
    Friend WithEvents ToolPanel As System.Windows.Forms.Panel
    Friend WithEvents PictPanel As System.Windows.Forms.Panel
    Friend WithEvents ChatTextControl1 As Hawk.ChatTextControl
    Friend WithEvents ScrnShareToolStripButton As System.Windows.Forms.ToolStripButton
End Class
