<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Historyfrm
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ChatHistTab = New System.Windows.Forms.Label()
        Me.ChatHist_Tab = New System.Windows.Forms.PictureBox()
        Me.StatusTab = New System.Windows.Forms.Label()
        Me.Status_Tab = New System.Windows.Forms.PictureBox()
        Me.HistoryPanel = New System.Windows.Forms.Panel()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.HawkTitle = New System.Windows.Forms.Label()
        Me.MinChat = New System.Windows.Forms.PictureBox()
        Me.CloseChat = New System.Windows.Forms.PictureBox()
        CType(Me.ChatHist_Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Status_Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HistoryPanel.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinChat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CloseChat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChatHistTab
        '
        Me.ChatHistTab.AutoSize = True
        Me.ChatHistTab.BackColor = System.Drawing.Color.White
        Me.ChatHistTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChatHistTab.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChatHistTab.ForeColor = System.Drawing.Color.Teal
        Me.ChatHistTab.Location = New System.Drawing.Point(14, 39)
        Me.ChatHistTab.Margin = New System.Windows.Forms.Padding(0)
        Me.ChatHistTab.Name = "ChatHistTab"
        Me.ChatHistTab.Size = New System.Drawing.Size(68, 14)
        Me.ChatHistTab.TabIndex = 6
        Me.ChatHistTab.Text = "Chat History"
        '
        'ChatHist_Tab
        '
        Me.ChatHist_Tab.BackColor = System.Drawing.Color.White
        Me.ChatHist_Tab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChatHist_Tab.Image = Global.Hawk.My.Resources.Resources.Tab
        Me.ChatHist_Tab.Location = New System.Drawing.Point(7, 28)
        Me.ChatHist_Tab.Name = "ChatHist_Tab"
        Me.ChatHist_Tab.Size = New System.Drawing.Size(82, 30)
        Me.ChatHist_Tab.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ChatHist_Tab.TabIndex = 7
        Me.ChatHist_Tab.TabStop = False
        '
        'StatusTab
        '
        Me.StatusTab.AutoSize = True
        Me.StatusTab.BackColor = System.Drawing.Color.White
        Me.StatusTab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StatusTab.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusTab.ForeColor = System.Drawing.Color.Teal
        Me.StatusTab.Location = New System.Drawing.Point(94, 39)
        Me.StatusTab.Margin = New System.Windows.Forms.Padding(0)
        Me.StatusTab.Name = "StatusTab"
        Me.StatusTab.Size = New System.Drawing.Size(77, 14)
        Me.StatusTab.TabIndex = 8
        Me.StatusTab.Text = "Status History"
        '
        'Status_Tab
        '
        Me.Status_Tab.BackColor = System.Drawing.Color.White
        Me.Status_Tab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Status_Tab.Image = Global.Hawk.My.Resources.Resources.Tab
        Me.Status_Tab.Location = New System.Drawing.Point(94, 28)
        Me.Status_Tab.Name = "Status_Tab"
        Me.Status_Tab.Size = New System.Drawing.Size(77, 30)
        Me.Status_Tab.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Status_Tab.TabIndex = 9
        Me.Status_Tab.TabStop = False
        '
        'HistoryPanel
        '
        Me.HistoryPanel.BackColor = System.Drawing.Color.White
        Me.HistoryPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HistoryPanel.Controls.Add(Me.DataGridView2)
        Me.HistoryPanel.Controls.Add(Me.DataGridView1)
        Me.HistoryPanel.Location = New System.Drawing.Point(7, 64)
        Me.HistoryPanel.Name = "HistoryPanel"
        Me.HistoryPanel.Size = New System.Drawing.Size(511, 343)
        Me.HistoryPanel.TabIndex = 10
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Teal
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView2.Size = New System.Drawing.Size(511, 343)
        Me.DataGridView2.TabIndex = 8
        Me.DataGridView2.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Teal
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(511, 343)
        Me.DataGridView1.TabIndex = 7
        Me.DataGridView1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(7, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(512, 383)
        Me.Panel1.TabIndex = 11
        '
        'HawkTitle
        '
        Me.HawkTitle.BackColor = System.Drawing.Color.Transparent
        Me.HawkTitle.Font = New System.Drawing.Font("Calibri", 13.0!, System.Drawing.FontStyle.Bold)
        Me.HawkTitle.ForeColor = System.Drawing.Color.White
        Me.HawkTitle.Location = New System.Drawing.Point(7, 3)
        Me.HawkTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.HawkTitle.Name = "HawkTitle"
        Me.HawkTitle.Size = New System.Drawing.Size(187, 20)
        Me.HawkTitle.TabIndex = 35
        Me.HawkTitle.Text = "Hawk History Viewer"
        Me.HawkTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MinChat
        '
        Me.MinChat.BackColor = System.Drawing.Color.Transparent
        Me.MinChat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MinChat.Image = Global.Hawk.My.Resources.Resources.Min_btn
        Me.MinChat.Location = New System.Drawing.Point(487, 5)
        Me.MinChat.Name = "MinChat"
        Me.MinChat.Size = New System.Drawing.Size(15, 15)
        Me.MinChat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.MinChat.TabIndex = 37
        Me.MinChat.TabStop = False
        '
        'CloseChat
        '
        Me.CloseChat.BackColor = System.Drawing.Color.Transparent
        Me.CloseChat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseChat.Image = Global.Hawk.My.Resources.Resources.Closebtn
        Me.CloseChat.Location = New System.Drawing.Point(505, 5)
        Me.CloseChat.Name = "CloseChat"
        Me.CloseChat.Size = New System.Drawing.Size(15, 15)
        Me.CloseChat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.CloseChat.TabIndex = 36
        Me.CloseChat.TabStop = False
        '
        'Historyfrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSeaGreen
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(526, 414)
        Me.Controls.Add(Me.MinChat)
        Me.Controls.Add(Me.CloseChat)
        Me.Controls.Add(Me.HawkTitle)
        Me.Controls.Add(Me.HistoryPanel)
        Me.Controls.Add(Me.StatusTab)
        Me.Controls.Add(Me.Status_Tab)
        Me.Controls.Add(Me.ChatHistTab)
        Me.Controls.Add(Me.ChatHist_Tab)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Historyfrm"
        Me.Text = "Hawk History"
        CType(Me.ChatHist_Tab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Status_Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HistoryPanel.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinChat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CloseChat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ChatHistTab As System.Windows.Forms.Label
    Friend WithEvents ChatHist_Tab As System.Windows.Forms.PictureBox
    Friend WithEvents StatusTab As System.Windows.Forms.Label
    Friend WithEvents Status_Tab As System.Windows.Forms.PictureBox
    Friend WithEvents HistoryPanel As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents UserName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents HawkTitle As System.Windows.Forms.Label
    Friend WithEvents MinChat As System.Windows.Forms.PictureBox
    Friend WithEvents CloseChat As System.Windows.Forms.PictureBox
End Class
