<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mainfrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mainfrm))
        Me.HawkUserName = New System.Windows.Forms.Label()
        Me.StatusCmbo = New System.Windows.Forms.ComboBox()
        Me.SettingsBtn = New System.Windows.Forms.Button()
        Me.HistoryBtn = New System.Windows.Forms.Button()
        Me.BuddyListControl1 = New Hawk.BuddyListControl()
        Me.HawkNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.SuspendLayout()
        '
        'HawkUserName
        '
        Me.HawkUserName.AutoEllipsis = True
        Me.HawkUserName.Font = New System.Drawing.Font("Calibri", 13.0!, System.Drawing.FontStyle.Bold)
        Me.HawkUserName.ForeColor = System.Drawing.Color.Teal
        Me.HawkUserName.Location = New System.Drawing.Point(12, 9)
        Me.HawkUserName.Name = "HawkUserName"
        Me.HawkUserName.Size = New System.Drawing.Size(276, 23)
        Me.HawkUserName.TabIndex = 0
        Me.HawkUserName.Text = "Display Name"
        '
        'StatusCmbo
        '
        Me.StatusCmbo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StatusCmbo.ForeColor = System.Drawing.Color.Teal
        Me.StatusCmbo.Location = New System.Drawing.Point(12, 38)
        Me.StatusCmbo.Name = "StatusCmbo"
        Me.StatusCmbo.Size = New System.Drawing.Size(120, 21)
        Me.StatusCmbo.TabIndex = 1
        '
        'SettingsBtn
        '
        Me.SettingsBtn.ForeColor = System.Drawing.Color.Teal
        Me.SettingsBtn.Location = New System.Drawing.Point(138, 37)
        Me.SettingsBtn.Name = "SettingsBtn"
        Me.SettingsBtn.Size = New System.Drawing.Size(75, 23)
        Me.SettingsBtn.TabIndex = 2
        Me.SettingsBtn.Text = "Settings"
        '
        'HistoryBtn
        '
        Me.HistoryBtn.ForeColor = System.Drawing.Color.Teal
        Me.HistoryBtn.Location = New System.Drawing.Point(219, 37)
        Me.HistoryBtn.Name = "HistoryBtn"
        Me.HistoryBtn.Size = New System.Drawing.Size(75, 23)
        Me.HistoryBtn.TabIndex = 3
        Me.HistoryBtn.Text = "History"
        '
        'BuddyListControl1
        '
        Me.BuddyListControl1.Location = New System.Drawing.Point(0, 70)
        Me.BuddyListControl1.Name = "BuddyListControl1"
        Me.BuddyListControl1.Size = New System.Drawing.Size(300, 520)
        Me.BuddyListControl1.TabIndex = 4
        '
        'HawkNotifyIcon
        '
        Me.HawkNotifyIcon.Icon = CType(resources.GetObject("HawkNotifyIcon.Icon"), System.Drawing.Icon)
        Me.HawkNotifyIcon.Text = "Hawk LAN Messenger"
        '
        'Mainfrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(300, 590)
        Me.Controls.Add(Me.BuddyListControl1)
        Me.Controls.Add(Me.HistoryBtn)
        Me.Controls.Add(Me.SettingsBtn)
        Me.Controls.Add(Me.StatusCmbo)
        Me.Controls.Add(Me.HawkUserName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Mainfrm"
        Me.Text = "Hawk LAN Messenger"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents HawkUserName As System.Windows.Forms.Label
    Friend WithEvents StatusCmbo As System.Windows.Forms.ComboBox
    Friend WithEvents SettingsBtn As System.Windows.Forms.Button
    Friend WithEvents HistoryBtn As System.Windows.Forms.Button
    Friend WithEvents BuddyListControl1 As Hawk.BuddyListControl
    Friend WithEvents HawkNotifyIcon As System.Windows.Forms.NotifyIcon
End Class
