Namespace HawkBox
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HawkMsgBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HawkMsgBox))
        Me.HawkMsg = New System.Windows.Forms.Label()
        Me.ClosePict = New System.Windows.Forms.PictureBox()
        Me.HawkMsgBoxTitle = New System.Windows.Forms.Label()
        Me.OKbtn = New System.Windows.Forms.Button()
        Me.MsgType = New System.Windows.Forms.PictureBox()
        Me.YesBtn = New System.Windows.Forms.Button()
        CType(Me.ClosePict, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MsgType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HawkMsg
        '
        Me.HawkMsg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.HawkMsg.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HawkMsg.ForeColor = System.Drawing.Color.Teal
        Me.HawkMsg.Location = New System.Drawing.Point(95, 37)
        Me.HawkMsg.Name = "HawkMsg"
        Me.HawkMsg.Size = New System.Drawing.Size(392, 72)
        Me.HawkMsg.TabIndex = 0
        Me.HawkMsg.Text = "HawkMsg"
        Me.HawkMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ClosePict
        '
        Me.ClosePict.BackColor = System.Drawing.Color.Transparent
        Me.ClosePict.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ClosePict.Image = Global.Hawk.My.Resources.Resources.Closebtn
        Me.ClosePict.Location = New System.Drawing.Point(482, 1)
        Me.ClosePict.Name = "ClosePict"
        Me.ClosePict.Size = New System.Drawing.Size(20, 20)
        Me.ClosePict.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ClosePict.TabIndex = 12
        Me.ClosePict.TabStop = False
        '
        'HawkMsgBoxTitle
        '
        Me.HawkMsgBoxTitle.AutoSize = True
        Me.HawkMsgBoxTitle.BackColor = System.Drawing.Color.Transparent
        Me.HawkMsgBoxTitle.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HawkMsgBoxTitle.ForeColor = System.Drawing.Color.White
        Me.HawkMsgBoxTitle.Location = New System.Drawing.Point(242, -3)
        Me.HawkMsgBoxTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.HawkMsgBoxTitle.Name = "HawkMsgBoxTitle"
        Me.HawkMsgBoxTitle.Size = New System.Drawing.Size(202, 26)
        Me.HawkMsgBoxTitle.TabIndex = 51
        Me.HawkMsgBoxTitle.Text = "Hawk LAN Messenger"
        '
        'OKbtn
        '
        Me.OKbtn.BackColor = System.Drawing.Color.LightCyan
        Me.OKbtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.OKbtn.ForeColor = System.Drawing.Color.Teal
        Me.OKbtn.Location = New System.Drawing.Point(398, 116)
        Me.OKbtn.Name = "OKbtn"
        Me.OKbtn.Size = New System.Drawing.Size(75, 23)
        Me.OKbtn.TabIndex = 52
        Me.OKbtn.Text = "OK"
        Me.OKbtn.UseVisualStyleBackColor = False
        '
        'MsgType
        '
        Me.MsgType.Location = New System.Drawing.Point(35, 49)
        Me.MsgType.Name = "MsgType"
        Me.MsgType.Size = New System.Drawing.Size(48, 48)
        Me.MsgType.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.MsgType.TabIndex = 53
        Me.MsgType.TabStop = False
        '
        'YesBtn
        '
        Me.YesBtn.BackColor = System.Drawing.Color.LightCyan
        Me.YesBtn.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.YesBtn.ForeColor = System.Drawing.Color.Teal
        Me.YesBtn.Location = New System.Drawing.Point(317, 116)
        Me.YesBtn.Name = "YesBtn"
        Me.YesBtn.Size = New System.Drawing.Size(75, 23)
        Me.YesBtn.TabIndex = 54
        Me.YesBtn.Text = "Yes"
        Me.YesBtn.UseVisualStyleBackColor = False
        Me.YesBtn.Visible = False
        '
        'HawkMsgBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.BackgroundImage = Global.Hawk.My.Resources.Resources.msgboxImg
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.OKbtn
        Me.ClientSize = New System.Drawing.Size(512, 150)
        Me.Controls.Add(Me.HawkMsg)
        Me.Controls.Add(Me.YesBtn)
        Me.Controls.Add(Me.OKbtn)
        Me.Controls.Add(Me.HawkMsgBoxTitle)
        Me.Controls.Add(Me.ClosePict)
        Me.Controls.Add(Me.MsgType)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "HawkMsgBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HawkMsgBox"
        Me.TopMost = True
        CType(Me.ClosePict, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MsgType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HawkMsg As System.Windows.Forms.Label
    Friend WithEvents ClosePict As System.Windows.Forms.PictureBox
    Friend WithEvents HawkMsgBoxTitle As System.Windows.Forms.Label
    Friend WithEvents OKbtn As System.Windows.Forms.Button
    Friend WithEvents MsgType As System.Windows.Forms.PictureBox
    Friend WithEvents YesBtn As System.Windows.Forms.Button
End Class
End Namespace
