<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        CloseMe()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingFrm))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GeneralSettingPanel = New System.Windows.Forms.Panel()
        Me.GenOptpnl = New System.Windows.Forms.Panel()
        Me.SetPathBtn = New System.Windows.Forms.Button()
        Me.DownldFldrPathTxt = New System.Windows.Forms.TextBox()
        Me.DownloadFolder = New System.Windows.Forms.Label()
        Me.StatusLogCheckBox = New System.Windows.Forms.CheckBox()
        Me.GenAudioCheckBox = New System.Windows.Forms.CheckBox()
        Me.ShowGenPopupCheckBox = New System.Windows.Forms.CheckBox()
        Me.AnimationCheckbox = New System.Windows.Forms.CheckBox()
        Me.StartupCheckbox = New System.Windows.Forms.CheckBox()
        Me.GenSettings = New System.Windows.Forms.Label()
        Me.PersonalSettingsPanel = New System.Windows.Forms.Panel()
        Me.PesSetlbl = New System.Windows.Forms.Label()
        Me.PersOptPnl = New System.Windows.Forms.Panel()
        Me.SetImageBtn = New System.Windows.Forms.Button()
        Me.DisplayNametxt = New System.Windows.Forms.TextBox()
        Me.DisplayPictBox = New System.Windows.Forms.PictureBox()
        Me.Displaylbl = New System.Windows.Forms.Label()
        Me.ChatSettingsPanel = New System.Windows.Forms.Panel()
        Me.ChatSetlbl = New System.Windows.Forms.Label()
        Me.ChatOptpnl = New System.Windows.Forms.Panel()
        Me.ChatAudioCheckBox = New System.Windows.Forms.CheckBox()
        Me.ChatPopCheckBox = New System.Windows.Forms.CheckBox()
        Me.HistCheckBox = New System.Windows.Forms.CheckBox()
        Me.ConSettingsPanel = New System.Windows.Forms.Panel()
        Me.ConSetinglbl = New System.Windows.Forms.Label()
        Me.ConOptPanel = New System.Windows.Forms.Panel()
        Me.PresPorttxt = New System.Windows.Forms.TextBox()
        Me.ChatPorttxt = New System.Windows.Forms.TextBox()
        Me.BindIPCmbo = New System.Windows.Forms.ComboBox()
        Me.BindIPlbl = New System.Windows.Forms.Label()
        Me.ChatPortlbl = New System.Windows.Forms.Label()
        Me.PresPortlbl = New System.Windows.Forms.Label()
        Me.Gen_Tab = New System.Windows.Forms.PictureBox()
        Me.GenTab = New System.Windows.Forms.Label()
        Me.Pers_Tab = New System.Windows.Forms.PictureBox()
        Me.PersTab = New System.Windows.Forms.Label()
        Me.Chat_Tab = New System.Windows.Forms.PictureBox()
        Me.ChatTab = New System.Windows.Forms.Label()
        Me.Connection_Tab = New System.Windows.Forms.PictureBox()
        Me.ConnectionTab = New System.Windows.Forms.Label()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.ClosePict = New System.Windows.Forms.PictureBox()
        Me.HawkSettingsTitle = New System.Windows.Forms.Label()
        Me.GeneralSettingPanel.SuspendLayout()
        Me.GenOptpnl.SuspendLayout()
        Me.PersonalSettingsPanel.SuspendLayout()
        Me.PersOptPnl.SuspendLayout()
        CType(Me.DisplayPictBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ChatSettingsPanel.SuspendLayout()
        Me.ChatOptpnl.SuspendLayout()
        Me.ConSettingsPanel.SuspendLayout()
        Me.ConOptPanel.SuspendLayout()
        CType(Me.Gen_Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pers_Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chat_Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Connection_Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClosePict, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        '
        'GeneralSettingPanel
        '
        Me.GeneralSettingPanel.BackgroundImage = My.Resources.Resources.TabImg
        Me.GeneralSettingPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GeneralSettingPanel.Controls.Add(Me.GenOptpnl)
        Me.GeneralSettingPanel.Controls.Add(Me.GenSettings)
        Me.GeneralSettingPanel.Location = New System.Drawing.Point(15, 96)
        Me.GeneralSettingPanel.Name = "GeneralSettingPanel"
        Me.GeneralSettingPanel.Size = New System.Drawing.Size(223, 57)
        Me.GeneralSettingPanel.TabIndex = 5
        '
        'GenOptpnl
        '
        Me.GenOptpnl.BackColor = System.Drawing.Color.LightCyan
        Me.GenOptpnl.Controls.Add(Me.SetPathBtn)
        Me.GenOptpnl.Controls.Add(Me.DownldFldrPathTxt)
        Me.GenOptpnl.Controls.Add(Me.DownloadFolder)
        Me.GenOptpnl.Controls.Add(Me.StatusLogCheckBox)
        Me.GenOptpnl.Controls.Add(Me.GenAudioCheckBox)
        Me.GenOptpnl.Controls.Add(Me.ShowGenPopupCheckBox)
        Me.GenOptpnl.Controls.Add(Me.AnimationCheckbox)
        Me.GenOptpnl.Controls.Add(Me.StartupCheckbox)
        Me.GenOptpnl.Location = New System.Drawing.Point(20, 63)
        Me.GenOptpnl.Name = "GenOptpnl"
        Me.GenOptpnl.Size = New System.Drawing.Size(460, 185)
        Me.GenOptpnl.TabIndex = 7
        '
        'SetPathBtn
        '
        Me.SetPathBtn.BackColor = System.Drawing.Color.Transparent
        Me.SetPathBtn.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetPathBtn.ForeColor = System.Drawing.Color.Teal
        Me.SetPathBtn.Location = New System.Drawing.Point(382, 138)
        Me.SetPathBtn.Name = "SetPathBtn"
        Me.SetPathBtn.Size = New System.Drawing.Size(60, 23)
        Me.SetPathBtn.TabIndex = 15
        Me.SetPathBtn.Text = "Browse"
        Me.SetPathBtn.UseVisualStyleBackColor = False
        '
        'DownldFldrPathTxt
        '
        Me.DownldFldrPathTxt.BackColor = System.Drawing.Color.White
        Me.DownldFldrPathTxt.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DownldFldrPathTxt.Location = New System.Drawing.Point(128, 139)
        Me.DownldFldrPathTxt.Name = "DownldFldrPathTxt"
        Me.DownldFldrPathTxt.ReadOnly = True
        Me.DownldFldrPathTxt.Size = New System.Drawing.Size(248, 23)
        Me.DownldFldrPathTxt.TabIndex = 14
        '
        'DownloadFolder
        '
        Me.DownloadFolder.AutoSize = True
        Me.DownloadFolder.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DownloadFolder.Location = New System.Drawing.Point(18, 143)
        Me.DownloadFolder.Name = "DownloadFolder"
        Me.DownloadFolder.Size = New System.Drawing.Size(110, 15)
        Me.DownloadFolder.TabIndex = 13
        Me.DownloadFolder.Text = "Downloads Folder:"
        '
        'StatusLogCheckBox
        '
        Me.StatusLogCheckBox.AutoSize = True
        Me.StatusLogCheckBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLogCheckBox.Location = New System.Drawing.Point(18, 107)
        Me.StatusLogCheckBox.Name = "StatusLogCheckBox"
        Me.StatusLogCheckBox.Size = New System.Drawing.Size(104, 19)
        Me.StatusLogCheckBox.TabIndex = 12
        Me.StatusLogCheckBox.Text = "Status Logging"
        Me.StatusLogCheckBox.UseVisualStyleBackColor = True
        '
        'GenAudioCheckBox
        '
        Me.GenAudioCheckBox.AutoSize = True
        Me.GenAudioCheckBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GenAudioCheckBox.Location = New System.Drawing.Point(18, 84)
        Me.GenAudioCheckBox.Name = "GenAudioCheckBox"
        Me.GenAudioCheckBox.Size = New System.Drawing.Size(87, 19)
        Me.GenAudioCheckBox.TabIndex = 11
        Me.GenAudioCheckBox.Text = "Audio Alert"
        Me.GenAudioCheckBox.UseVisualStyleBackColor = True
        '
        'ShowGenPopupCheckBox
        '
        Me.ShowGenPopupCheckBox.AutoSize = True
        Me.ShowGenPopupCheckBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowGenPopupCheckBox.Location = New System.Drawing.Point(18, 61)
        Me.ShowGenPopupCheckBox.Name = "ShowGenPopupCheckBox"
        Me.ShowGenPopupCheckBox.Size = New System.Drawing.Size(99, 19)
        Me.ShowGenPopupCheckBox.TabIndex = 10
        Me.ShowGenPopupCheckBox.Text = "Show Popups"
        Me.ShowGenPopupCheckBox.UseVisualStyleBackColor = True
        '
        'AnimationCheckbox
        '
        Me.AnimationCheckbox.AutoSize = True
        Me.AnimationCheckbox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnimationCheckbox.Location = New System.Drawing.Point(18, 38)
        Me.AnimationCheckbox.Name = "AnimationCheckbox"
        Me.AnimationCheckbox.Size = New System.Drawing.Size(114, 19)
        Me.AnimationCheckbox.TabIndex = 9
        Me.AnimationCheckbox.Text = "Show Animation"
        Me.AnimationCheckbox.UseVisualStyleBackColor = True
        '
        'StartupCheckbox
        '
        Me.StartupCheckbox.AutoSize = True
        Me.StartupCheckbox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartupCheckbox.Location = New System.Drawing.Point(18, 15)
        Me.StartupCheckbox.Name = "StartupCheckbox"
        Me.StartupCheckbox.Size = New System.Drawing.Size(162, 19)
        Me.StartupCheckbox.TabIndex = 8
        Me.StartupCheckbox.Text = "Run on Windows Startup"
        Me.StartupCheckbox.UseVisualStyleBackColor = True
        '
        'GenSettings
        '
        Me.GenSettings.AutoSize = True
        Me.GenSettings.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GenSettings.ForeColor = System.Drawing.Color.Teal
        Me.GenSettings.Location = New System.Drawing.Point(17, 9)
        Me.GenSettings.Margin = New System.Windows.Forms.Padding(3)
        Me.GenSettings.Name = "GenSettings"
        Me.GenSettings.Size = New System.Drawing.Size(140, 23)
        Me.GenSettings.TabIndex = 6
        Me.GenSettings.Text = "General Settings"
        '
        'PersonalSettingsPanel
        '
        Me.PersonalSettingsPanel.BackgroundImage = My.Resources.Resources.TabImg
        Me.PersonalSettingsPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PersonalSettingsPanel.Controls.Add(Me.PesSetlbl)
        Me.PersonalSettingsPanel.Controls.Add(Me.PersOptPnl)
        Me.PersonalSettingsPanel.Location = New System.Drawing.Point(15, 190)
        Me.PersonalSettingsPanel.Name = "PersonalSettingsPanel"
        Me.PersonalSettingsPanel.Size = New System.Drawing.Size(223, 59)
        Me.PersonalSettingsPanel.TabIndex = 16
        Me.PersonalSettingsPanel.Visible = False
        '
        'PesSetlbl
        '
        Me.PesSetlbl.AutoSize = True
        Me.PesSetlbl.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PesSetlbl.ForeColor = System.Drawing.Color.Teal
        Me.PesSetlbl.Location = New System.Drawing.Point(17, 9)
        Me.PesSetlbl.Margin = New System.Windows.Forms.Padding(3)
        Me.PesSetlbl.Name = "PesSetlbl"
        Me.PesSetlbl.Size = New System.Drawing.Size(146, 23)
        Me.PesSetlbl.TabIndex = 17
        Me.PesSetlbl.Text = "Personal Settings"
        '
        'PersOptPnl
        '
        Me.PersOptPnl.BackColor = System.Drawing.Color.LightCyan
        Me.PersOptPnl.Controls.Add(Me.SetImageBtn)
        Me.PersOptPnl.Controls.Add(Me.DisplayNametxt)
        Me.PersOptPnl.Controls.Add(Me.DisplayPictBox)
        Me.PersOptPnl.Controls.Add(Me.Displaylbl)
        Me.PersOptPnl.Location = New System.Drawing.Point(20, 63)
        Me.PersOptPnl.Name = "PersOptPnl"
        Me.PersOptPnl.Size = New System.Drawing.Size(460, 185)
        Me.PersOptPnl.TabIndex = 18
        '
        'SetImageBtn
        '
        Me.SetImageBtn.ForeColor = System.Drawing.Color.Teal
        Me.SetImageBtn.Location = New System.Drawing.Point(310, 125)
        Me.SetImageBtn.Name = "SetImageBtn"
        Me.SetImageBtn.Size = New System.Drawing.Size(85, 23)
        Me.SetImageBtn.TabIndex = 24
        Me.SetImageBtn.Text = "Change Image"
        Me.SetImageBtn.UseVisualStyleBackColor = True
        '
        'DisplayNametxt
        '
        Me.DisplayNametxt.Location = New System.Drawing.Point(24, 53)
        Me.DisplayNametxt.Name = "DisplayNametxt"
        Me.DisplayNametxt.Size = New System.Drawing.Size(244, 20)
        Me.DisplayNametxt.TabIndex = 20
        '
        'DisplayPictBox
        '
        Me.DisplayPictBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DisplayPictBox.Location = New System.Drawing.Point(304, 23)
        Me.DisplayPictBox.Name = "DisplayPictBox"
        Me.DisplayPictBox.Size = New System.Drawing.Size(96, 96)
        Me.DisplayPictBox.TabIndex = 1
        Me.DisplayPictBox.TabStop = False
        '
        'Displaylbl
        '
        Me.Displaylbl.AutoSize = True
        Me.Displaylbl.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Displaylbl.Location = New System.Drawing.Point(23, 23)
        Me.Displaylbl.Name = "Displaylbl"
        Me.Displaylbl.Size = New System.Drawing.Size(232, 15)
        Me.Displaylbl.TabIndex = 19
        Me.Displaylbl.Text = "Type your name you want others to see it:"
        '
        'ChatSettingsPanel
        '
        Me.ChatSettingsPanel.BackgroundImage = My.Resources.Resources.TabImg
        Me.ChatSettingsPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ChatSettingsPanel.Controls.Add(Me.ChatSetlbl)
        Me.ChatSettingsPanel.Controls.Add(Me.ChatOptpnl)
        Me.ChatSettingsPanel.Location = New System.Drawing.Point(281, 96)
        Me.ChatSettingsPanel.Name = "ChatSettingsPanel"
        Me.ChatSettingsPanel.Size = New System.Drawing.Size(214, 57)
        Me.ChatSettingsPanel.TabIndex = 25
        Me.ChatSettingsPanel.Visible = False
        '
        'ChatSetlbl
        '
        Me.ChatSetlbl.AutoSize = True
        Me.ChatSetlbl.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChatSetlbl.ForeColor = System.Drawing.Color.Teal
        Me.ChatSetlbl.Location = New System.Drawing.Point(17, 9)
        Me.ChatSetlbl.Margin = New System.Windows.Forms.Padding(3)
        Me.ChatSetlbl.Name = "ChatSetlbl"
        Me.ChatSetlbl.Size = New System.Drawing.Size(113, 23)
        Me.ChatSetlbl.TabIndex = 26
        Me.ChatSetlbl.Text = "Chat Settings"
        '
        'ChatOptpnl
        '
        Me.ChatOptpnl.BackColor = System.Drawing.Color.LightCyan
        Me.ChatOptpnl.Controls.Add(Me.ChatAudioCheckBox)
        Me.ChatOptpnl.Controls.Add(Me.ChatPopCheckBox)
        Me.ChatOptpnl.Controls.Add(Me.HistCheckBox)
        Me.ChatOptpnl.Location = New System.Drawing.Point(20, 62)
        Me.ChatOptpnl.Name = "ChatOptpnl"
        Me.ChatOptpnl.Size = New System.Drawing.Size(460, 185)
        Me.ChatOptpnl.TabIndex = 27
        '
        'ChatAudioCheckBox
        '
        Me.ChatAudioCheckBox.AutoSize = True
        Me.ChatAudioCheckBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChatAudioCheckBox.Location = New System.Drawing.Point(18, 74)
        Me.ChatAudioCheckBox.Name = "ChatAudioCheckBox"
        Me.ChatAudioCheckBox.Size = New System.Drawing.Size(87, 19)
        Me.ChatAudioCheckBox.TabIndex = 31
        Me.ChatAudioCheckBox.Text = "Audio Alert"
        Me.ChatAudioCheckBox.UseVisualStyleBackColor = True
        '
        'ChatPopCheckBox
        '
        Me.ChatPopCheckBox.AutoSize = True
        Me.ChatPopCheckBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChatPopCheckBox.Location = New System.Drawing.Point(18, 51)
        Me.ChatPopCheckBox.Name = "ChatPopCheckBox"
        Me.ChatPopCheckBox.Size = New System.Drawing.Size(99, 19)
        Me.ChatPopCheckBox.TabIndex = 30
        Me.ChatPopCheckBox.Text = "Show Popups"
        Me.ChatPopCheckBox.UseVisualStyleBackColor = True
        '
        'HistCheckBox
        '
        Me.HistCheckBox.AutoSize = True
        Me.HistCheckBox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistCheckBox.Location = New System.Drawing.Point(18, 28)
        Me.HistCheckBox.Name = "HistCheckBox"
        Me.HistCheckBox.Size = New System.Drawing.Size(106, 19)
        Me.HistCheckBox.TabIndex = 29
        Me.HistCheckBox.Text = "Enable History"
        Me.HistCheckBox.UseVisualStyleBackColor = True
        '
        'ConSettingsPanel
        '
        Me.ConSettingsPanel.BackgroundImage = My.Resources.Resources.TabImg
        Me.ConSettingsPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ConSettingsPanel.Controls.Add(Me.ConSetinglbl)
        Me.ConSettingsPanel.Controls.Add(Me.ConOptPanel)
        Me.ConSettingsPanel.Location = New System.Drawing.Point(281, 190)
        Me.ConSettingsPanel.Name = "ConSettingsPanel"
        Me.ConSettingsPanel.Size = New System.Drawing.Size(214, 59)
        Me.ConSettingsPanel.TabIndex = 32
        Me.ConSettingsPanel.Visible = False
        '
        'ConSetinglbl
        '
        Me.ConSetinglbl.AutoSize = True
        Me.ConSetinglbl.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConSetinglbl.ForeColor = System.Drawing.Color.Teal
        Me.ConSetinglbl.Location = New System.Drawing.Point(17, 9)
        Me.ConSetinglbl.Margin = New System.Windows.Forms.Padding(3)
        Me.ConSetinglbl.Name = "ConSetinglbl"
        Me.ConSetinglbl.Size = New System.Drawing.Size(166, 23)
        Me.ConSetinglbl.TabIndex = 33
        Me.ConSetinglbl.Text = "Connection Settings"
        '
        'ConOptPanel
        '
        Me.ConOptPanel.BackColor = System.Drawing.Color.LightCyan
        Me.ConOptPanel.Controls.Add(Me.PresPorttxt)
        Me.ConOptPanel.Controls.Add(Me.ChatPorttxt)
        Me.ConOptPanel.Controls.Add(Me.BindIPCmbo)
        Me.ConOptPanel.Controls.Add(Me.BindIPlbl)
        Me.ConOptPanel.Controls.Add(Me.ChatPortlbl)
        Me.ConOptPanel.Controls.Add(Me.PresPortlbl)
        Me.ConOptPanel.Location = New System.Drawing.Point(20, 65)
        Me.ConOptPanel.Name = "ConOptPanel"
        Me.ConOptPanel.Size = New System.Drawing.Size(460, 185)
        Me.ConOptPanel.TabIndex = 34
        '
        'PresPorttxt
        '
        Me.PresPorttxt.Location = New System.Drawing.Point(123, 28)
        Me.PresPorttxt.Name = "PresPorttxt"
        Me.PresPorttxt.ReadOnly = True
        Me.PresPorttxt.Size = New System.Drawing.Size(184, 20)
        Me.PresPorttxt.TabIndex = 36
        '
        'ChatPorttxt
        '
        Me.ChatPorttxt.Location = New System.Drawing.Point(122, 52)
        Me.ChatPorttxt.Name = "ChatPorttxt"
        Me.ChatPorttxt.ReadOnly = True
        Me.ChatPorttxt.Size = New System.Drawing.Size(184, 20)
        Me.ChatPorttxt.TabIndex = 38
        '
        'BindIPCmbo
        '
        Me.BindIPCmbo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BindIPCmbo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BindIPCmbo.FormattingEnabled = True
        Me.BindIPCmbo.Location = New System.Drawing.Point(123, 76)
        Me.BindIPCmbo.Name = "BindIPCmbo"
        Me.BindIPCmbo.Size = New System.Drawing.Size(184, 21)
        Me.BindIPCmbo.TabIndex = 40
        '
        'BindIPlbl
        '
        Me.BindIPlbl.AutoSize = True
        Me.BindIPlbl.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BindIPlbl.Location = New System.Drawing.Point(18, 79)
        Me.BindIPlbl.Name = "BindIPlbl"
        Me.BindIPlbl.Size = New System.Drawing.Size(64, 15)
        Me.BindIPlbl.TabIndex = 39
        Me.BindIPlbl.Text = "Bind To IP:"
        '
        'ChatPortlbl
        '
        Me.ChatPortlbl.AutoSize = True
        Me.ChatPortlbl.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChatPortlbl.Location = New System.Drawing.Point(18, 52)
        Me.ChatPortlbl.Name = "ChatPortlbl"
        Me.ChatPortlbl.Size = New System.Drawing.Size(61, 15)
        Me.ChatPortlbl.TabIndex = 37
        Me.ChatPortlbl.Text = "Chat Port:"
        '
        'PresPortlbl
        '
        Me.PresPortlbl.AutoSize = True
        Me.PresPortlbl.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PresPortlbl.Location = New System.Drawing.Point(18, 28)
        Me.PresPortlbl.Name = "PresPortlbl"
        Me.PresPortlbl.Size = New System.Drawing.Size(85, 15)
        Me.PresPortlbl.TabIndex = 35
        Me.PresPortlbl.Text = "Presence Port:"
        '
        'Gen_Tab
        '
        Me.Gen_Tab.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Gen_Tab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Gen_Tab.Image = My.Resources.Resources.Tab
        Me.Gen_Tab.Location = New System.Drawing.Point(27, 20)
        Me.Gen_Tab.Name = "Gen_Tab"
        Me.Gen_Tab.Size = New System.Drawing.Size(50, 30)
        Me.Gen_Tab.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Gen_Tab.TabIndex = 2
        Me.Gen_Tab.TabStop = False
        '
        'GenTab
        '
        Me.GenTab.AutoSize = True
        Me.GenTab.BackColor = System.Drawing.Color.PaleTurquoise
        Me.GenTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GenTab.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GenTab.ForeColor = System.Drawing.Color.Teal
        Me.GenTab.Location = New System.Drawing.Point(27, 31)
        Me.GenTab.Margin = New System.Windows.Forms.Padding(0)
        Me.GenTab.Name = "GenTab"
        Me.GenTab.Size = New System.Drawing.Size(46, 14)
        Me.GenTab.TabIndex = 1
        Me.GenTab.Text = "General"
        '
        'Pers_Tab
        '
        Me.Pers_Tab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pers_Tab.Image = My.Resources.Resources.Tab
        Me.Pers_Tab.Location = New System.Drawing.Point(79, 20)
        Me.Pers_Tab.Name = "Pers_Tab"
        Me.Pers_Tab.Size = New System.Drawing.Size(50, 30)
        Me.Pers_Tab.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pers_Tab.TabIndex = 2
        Me.Pers_Tab.TabStop = False
        '
        'PersTab
        '
        Me.PersTab.AutoSize = True
        Me.PersTab.BackColor = System.Drawing.Color.Transparent
        Me.PersTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PersTab.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PersTab.ForeColor = System.Drawing.Color.Teal
        Me.PersTab.Location = New System.Drawing.Point(79, 31)
        Me.PersTab.Margin = New System.Windows.Forms.Padding(0)
        Me.PersTab.Name = "PersTab"
        Me.PersTab.Size = New System.Drawing.Size(49, 14)
        Me.PersTab.TabIndex = 2
        Me.PersTab.Text = "Personal"
        '
        'Chat_Tab
        '
        Me.Chat_Tab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Chat_Tab.Image = My.Resources.Resources.Tab
        Me.Chat_Tab.Location = New System.Drawing.Point(131, 20)
        Me.Chat_Tab.Name = "Chat_Tab"
        Me.Chat_Tab.Size = New System.Drawing.Size(46, 30)
        Me.Chat_Tab.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Chat_Tab.TabIndex = 2
        Me.Chat_Tab.TabStop = False
        '
        'ChatTab
        '
        Me.ChatTab.AutoSize = True
        Me.ChatTab.BackColor = System.Drawing.Color.Transparent
        Me.ChatTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChatTab.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChatTab.ForeColor = System.Drawing.Color.Teal
        Me.ChatTab.Location = New System.Drawing.Point(132, 31)
        Me.ChatTab.Margin = New System.Windows.Forms.Padding(0)
        Me.ChatTab.Name = "ChatTab"
        Me.ChatTab.Size = New System.Drawing.Size(29, 14)
        Me.ChatTab.TabIndex = 3
        Me.ChatTab.Text = "Chat"
        '
        'Connection_Tab
        '
        Me.Connection_Tab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Connection_Tab.Image = My.Resources.Resources.Tab
        Me.Connection_Tab.Location = New System.Drawing.Point(179, 20)
        Me.Connection_Tab.Name = "Connection_Tab"
        Me.Connection_Tab.Size = New System.Drawing.Size(59, 30)
        Me.Connection_Tab.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Connection_Tab.TabIndex = 2
        Me.Connection_Tab.TabStop = False
        '
        'ConnectionTab
        '
        Me.ConnectionTab.AutoSize = True
        Me.ConnectionTab.BackColor = System.Drawing.Color.Transparent
        Me.ConnectionTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConnectionTab.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectionTab.ForeColor = System.Drawing.Color.Teal
        Me.ConnectionTab.Location = New System.Drawing.Point(177, 31)
        Me.ConnectionTab.Margin = New System.Windows.Forms.Padding(0)
        Me.ConnectionTab.Name = "ConnectionTab"
        Me.ConnectionTab.Size = New System.Drawing.Size(61, 14)
        Me.ConnectionTab.TabIndex = 4
        Me.ConnectionTab.Text = "Connection"
        '
        'Cancel
        '
        Me.Cancel.BackColor = System.Drawing.Color.LightCyan
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.ForeColor = System.Drawing.Color.Teal
        Me.Cancel.Location = New System.Drawing.Point(415, 322)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Cancel.TabIndex = 41
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = False
        '
        'OK
        '
        Me.OK.BackColor = System.Drawing.Color.LightCyan
        Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK.ForeColor = System.Drawing.Color.Teal
        Me.OK.Location = New System.Drawing.Point(334, 322)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 40
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = False
        '
        'ClosePict
        '
        Me.ClosePict.BackColor = System.Drawing.Color.Transparent
        Me.ClosePict.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ClosePict.Image = My.Resources.Resources.Closebtn
        Me.ClosePict.Location = New System.Drawing.Point(498, 3)
        Me.ClosePict.Name = "ClosePict"
        Me.ClosePict.Size = New System.Drawing.Size(20, 20)
        Me.ClosePict.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClosePict.TabIndex = 11
        Me.ClosePict.TabStop = False
        '
        'HawkSettingsTitle
        '
        Me.HawkSettingsTitle.AutoSize = True
        Me.HawkSettingsTitle.BackColor = System.Drawing.Color.Transparent
        Me.HawkSettingsTitle.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HawkSettingsTitle.ForeColor = System.Drawing.Color.White
        Me.HawkSettingsTitle.Location = New System.Drawing.Point(281, 26)
        Me.HawkSettingsTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.HawkSettingsTitle.Name = "HawkSettingsTitle"
        Me.HawkSettingsTitle.Size = New System.Drawing.Size(153, 29)
        Me.HawkSettingsTitle.TabIndex = 50
        Me.HawkSettingsTitle.Text = "Hawk Settings"
        '
        'SettingFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.SettingWindowImage
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(530, 360)
        Me.Controls.Add(Me.GeneralSettingPanel)
        Me.Controls.Add(Me.ClosePict)
        Me.Controls.Add(Me.HawkSettingsTitle)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.ConnectionTab)
        Me.Controls.Add(Me.Connection_Tab)
        Me.Controls.Add(Me.ChatTab)
        Me.Controls.Add(Me.Chat_Tab)
        Me.Controls.Add(Me.PersTab)
        Me.Controls.Add(Me.Pers_Tab)
        Me.Controls.Add(Me.GenTab)
        Me.Controls.Add(Me.Gen_Tab)
        Me.Controls.Add(Me.ChatSettingsPanel)
        Me.Controls.Add(Me.ConSettingsPanel)
        Me.Controls.Add(Me.PersonalSettingsPanel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SettingFrm"
        Me.Text = "Hawk Settings"
        Me.GeneralSettingPanel.ResumeLayout(False)
        Me.GeneralSettingPanel.PerformLayout()
        Me.GenOptpnl.ResumeLayout(False)
        Me.GenOptpnl.PerformLayout()
        Me.PersonalSettingsPanel.ResumeLayout(False)
        Me.PersonalSettingsPanel.PerformLayout()
        Me.PersOptPnl.ResumeLayout(False)
        Me.PersOptPnl.PerformLayout()
        CType(Me.DisplayPictBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ChatSettingsPanel.ResumeLayout(False)
        Me.ChatSettingsPanel.PerformLayout()
        Me.ChatOptpnl.ResumeLayout(False)
        Me.ChatOptpnl.PerformLayout()
        Me.ConSettingsPanel.ResumeLayout(False)
        Me.ConSettingsPanel.PerformLayout()
        Me.ConOptPanel.ResumeLayout(False)
        Me.ConOptPanel.PerformLayout()
        CType(Me.Gen_Tab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pers_Tab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chat_Tab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Connection_Tab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClosePict, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GeneralSettingPanel As System.Windows.Forms.Panel
    Friend WithEvents GenOptpnl As System.Windows.Forms.Panel
    Friend WithEvents SetPathBtn As System.Windows.Forms.Button
    Friend WithEvents DownldFldrPathTxt As System.Windows.Forms.TextBox
    Friend WithEvents DownloadFolder As System.Windows.Forms.Label
    Friend WithEvents StatusLogCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GenAudioCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowGenPopupCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AnimationCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents StartupCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents GenSettings As System.Windows.Forms.Label
    Friend WithEvents Gen_Tab As System.Windows.Forms.PictureBox
    Friend WithEvents GenTab As System.Windows.Forms.Label
    Friend WithEvents Pers_Tab As System.Windows.Forms.PictureBox
    Friend WithEvents PersTab As System.Windows.Forms.Label
    Friend WithEvents Chat_Tab As System.Windows.Forms.PictureBox
    Friend WithEvents ChatTab As System.Windows.Forms.Label
    Friend WithEvents Connection_Tab As System.Windows.Forms.PictureBox
    Friend WithEvents ConnectionTab As System.Windows.Forms.Label
    Friend WithEvents PersonalSettingsPanel As System.Windows.Forms.Panel
    Friend WithEvents ChatSettingsPanel As System.Windows.Forms.Panel
    Friend WithEvents ChatSetlbl As System.Windows.Forms.Label
    Friend WithEvents ChatOptpnl As System.Windows.Forms.Panel
    Friend WithEvents ConSettingsPanel As System.Windows.Forms.Panel
    Friend WithEvents ConSetinglbl As System.Windows.Forms.Label
    Friend WithEvents ConOptPanel As System.Windows.Forms.Panel
    Friend WithEvents PresPorttxt As System.Windows.Forms.TextBox
    Friend WithEvents ChatPorttxt As System.Windows.Forms.TextBox
    Friend WithEvents BindIPCmbo As System.Windows.Forms.ComboBox
    Friend WithEvents BindIPlbl As System.Windows.Forms.Label
    Friend WithEvents ChatPortlbl As System.Windows.Forms.Label
    Friend WithEvents PresPortlbl As System.Windows.Forms.Label
    Friend WithEvents ChatAudioCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ChatPopCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents HistCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PesSetlbl As System.Windows.Forms.Label
    Friend WithEvents PersOptPnl As System.Windows.Forms.Panel
    Friend WithEvents SetImageBtn As System.Windows.Forms.Button
    Friend WithEvents DisplayNametxt As System.Windows.Forms.TextBox
    Friend WithEvents DisplayPictBox As System.Windows.Forms.PictureBox
    Friend WithEvents Displaylbl As System.Windows.Forms.Label
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents ClosePict As System.Windows.Forms.PictureBox
    Friend WithEvents HawkSettingsTitle As System.Windows.Forms.Label
End Class
