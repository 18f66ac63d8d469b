<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScrnShreStop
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScrnShreStop))
        Me.SharingLbl = New System.Windows.Forms.Label()
        Me.StopBtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'SharingLbl
        '
        Me.SharingLbl.AutoSize = True
        Me.SharingLbl.ForeColor = System.Drawing.Color.Teal
        Me.SharingLbl.Location = New System.Drawing.Point(12, 15)
        Me.SharingLbl.Name = "SharingLbl"
        Me.SharingLbl.Size = New System.Drawing.Size(130, 13)
        Me.SharingLbl.TabIndex = 0
        Me.SharingLbl.Text = "Your screen is being shared"
        '
        'StopBtn
        '
        Me.StopBtn.ForeColor = System.Drawing.Color.Teal
        Me.StopBtn.Location = New System.Drawing.Point(170, 10)
        Me.StopBtn.Name = "StopBtn"
        Me.StopBtn.Size = New System.Drawing.Size(75, 23)
        Me.StopBtn.TabIndex = 1
        Me.StopBtn.Text = "Stop"
        '
        'ScrnShreStop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Azure
        Me.ClientSize = New System.Drawing.Size(260, 45)
        Me.ControlBox = False
        Me.Controls.Add(Me.StopBtn)
        Me.Controls.Add(Me.SharingLbl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ScrnShreStop"
        Me.Text = "Screen Sharing"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SharingLbl As System.Windows.Forms.Label
    Friend WithEvents StopBtn As System.Windows.Forms.Button
End Class
