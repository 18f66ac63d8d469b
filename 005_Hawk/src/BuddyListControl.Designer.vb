<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuddyListControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.BuddyListPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.SuspendLayout()
        '
        'BuddyListPanel
        '
        Me.BuddyListPanel.AutoScroll = True
        Me.BuddyListPanel.BackColor = System.Drawing.Color.Transparent
        Me.BuddyListPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BuddyListPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.BuddyListPanel.Location = New System.Drawing.Point(0, 0)
        Me.BuddyListPanel.Name = "BuddyListPanel"
        Me.BuddyListPanel.Padding = New System.Windows.Forms.Padding(5, 10, 5, 0)
        Me.BuddyListPanel.Size = New System.Drawing.Size(300, 520)
        Me.BuddyListPanel.TabIndex = 0
        Me.BuddyListPanel.WrapContents = False
        '
        'BuddyListControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.BuddyListPanel)
        Me.Name = "BuddyListControl"
        Me.Size = New System.Drawing.Size(300, 520)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BuddyListPanel As System.Windows.Forms.FlowLayoutPanel

End Class
