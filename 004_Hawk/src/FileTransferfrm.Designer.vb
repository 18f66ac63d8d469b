<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileTransferfrm
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If (disposing) Then
      DisposeWindow(disposing)
    End If
  End Sub

  Friend WithEvents CancelBtn As System.Windows.Forms.Button
  Friend WithEvents FileProgressBar As System.Windows.Forms.ProgressBar
  Friend WithEvents FileNamelbl As System.Windows.Forms.Label
  Friend WithEvents WaitingLbl As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Sizelbl As System.Windows.Forms.Label
  Friend WithEvents RemSizelbl As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents ClosePict As System.Windows.Forms.PictureBox
  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FileTransferfrm))
    Me.CancelBtn = New System.Windows.Forms.Button()
    Me.FileProgressBar = New System.Windows.Forms.ProgressBar()
    Me.FileNamelbl = New System.Windows.Forms.Label()
    Me.WaitingLbl = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Sizelbl = New System.Windows.Forms.Label()
    Me.RemSizelbl = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.ClosePict = New System.Windows.Forms.PictureBox()
    CType(Me.ClosePict, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'CancelBtn
    '
    Me.CancelBtn.BackColor = System.Drawing.Color.Transparent
    Me.CancelBtn.ForeColor = System.Drawing.Color.Teal
    Me.CancelBtn.Location = New System.Drawing.Point(391, 73)
    Me.CancelBtn.Name = "CancelBtn"
    Me.CancelBtn.Size = New System.Drawing.Size(75, 23)
    Me.CancelBtn.TabIndex = 0
    Me.CancelBtn.Text = "Cancel"
    Me.CancelBtn.UseVisualStyleBackColor = False
    '
    'FileProgressBar
    '
    Me.FileProgressBar.BackColor = System.Drawing.Color.White
    Me.FileProgressBar.ForeColor = System.Drawing.Color.Teal
    Me.FileProgressBar.Location = New System.Drawing.Point(12, 80)
    Me.FileProgressBar.Name = "FileProgressBar"
    Me.FileProgressBar.Size = New System.Drawing.Size(363, 8)
    Me.FileProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
    Me.FileProgressBar.TabIndex = 1
    '
    'FileNamelbl
    '
    Me.FileNamelbl.AutoEllipsis = True
    Me.FileNamelbl.ForeColor = System.Drawing.Color.Teal
    Me.FileNamelbl.Location = New System.Drawing.Point(47, 28)
    Me.FileNamelbl.Name = "FileNamelbl"
    Me.FileNamelbl.Size = New System.Drawing.Size(309, 13)
    Me.FileNamelbl.TabIndex = 2
    Me.FileNamelbl.Text = "FileName"
    '
    'WaitingLbl
    '
    Me.WaitingLbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.WaitingLbl.ForeColor = System.Drawing.Color.Teal
    Me.WaitingLbl.Location = New System.Drawing.Point(88, 50)
    Me.WaitingLbl.Name = "WaitingLbl"
    Me.WaitingLbl.Size = New System.Drawing.Size(304, 20)
    Me.WaitingLbl.TabIndex = 2
    Me.WaitingLbl.Text = "Waiting for Accept the request"
    Me.WaitingLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.WaitingLbl.Visible = False
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.ForeColor = System.Drawing.Color.Teal
    Me.Label2.Location = New System.Drawing.Point(12, 28)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(29, 13)
    Me.Label2.TabIndex = 2
    Me.Label2.Text = "File :"
    '
    'Sizelbl
    '
    Me.Sizelbl.AutoSize = True
    Me.Sizelbl.ForeColor = System.Drawing.Color.Teal
    Me.Sizelbl.Location = New System.Drawing.Point(329, 54)
    Me.Sizelbl.Name = "Sizelbl"
    Me.Sizelbl.Size = New System.Drawing.Size(27, 13)
    Me.Sizelbl.TabIndex = 2
    Me.Sizelbl.Text = "Size"
    '
    'RemSizelbl
    '
    Me.RemSizelbl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.RemSizelbl.AutoSize = True
    Me.RemSizelbl.ForeColor = System.Drawing.Color.Teal
    Me.RemSizelbl.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.RemSizelbl.Location = New System.Drawing.Point(407, 54)
    Me.RemSizelbl.Name = "RemSizelbl"
    Me.RemSizelbl.Size = New System.Drawing.Size(57, 13)
    Me.RemSizelbl.TabIndex = 2
    Me.RemSizelbl.Text = "Remaining"
    Me.RemSizelbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.ForeColor = System.Drawing.Color.Teal
    Me.Label5.Location = New System.Drawing.Point(389, 54)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(12, 13)
    Me.Label5.TabIndex = 2
    Me.Label5.Text = "/"
    '
    'ClosePict
    '
    Me.ClosePict.BackColor = System.Drawing.Color.Transparent
    Me.ClosePict.Cursor = System.Windows.Forms.Cursors.Hand
    Me.ClosePict.Image = Global.Hawk.My.Resources.Resources.Closebtn
    Me.ClosePict.Location = New System.Drawing.Point(464, 1)
    Me.ClosePict.Name = "ClosePict"
    Me.ClosePict.Size = New System.Drawing.Size(14, 14)
    Me.ClosePict.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.ClosePict.TabIndex = 12
    Me.ClosePict.TabStop = False
    '
    'FileTransferfrm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.Azure
    Me.BackgroundImage = Global.Hawk.My.Resources.Resources.FileTransferImg
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.ClientSize = New System.Drawing.Size(480, 120)
    Me.Controls.Add(Me.ClosePict)
    Me.Controls.Add(Me.WaitingLbl)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.RemSizelbl)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Sizelbl)
    Me.Controls.Add(Me.FileNamelbl)
    Me.Controls.Add(Me.FileProgressBar)
    Me.Controls.Add(Me.CancelBtn)
    Me.DoubleBuffered = True
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FileTransferfrm"
    Me.Text = "File Transfer"
    CType(Me.ClosePict, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
