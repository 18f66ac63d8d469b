<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChatTextControl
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
        Me.ChatTextPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.ScrolPanel = New System.Windows.Forms.Panel()
        Me.ScrolPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChatTextPanel
        '
        Me.ChatTextPanel.AutoScroll = True
        Me.ChatTextPanel.BackColor = System.Drawing.Color.White
        Me.ChatTextPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChatTextPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.ChatTextPanel.ForeColor = System.Drawing.Color.Teal
        Me.ChatTextPanel.Location = New System.Drawing.Point(0, 0)
        Me.ChatTextPanel.Name = "ChatTextPanel"
        Me.ChatTextPanel.Size = New System.Drawing.Size(400, 250)
        Me.ChatTextPanel.TabIndex = 0
        Me.ChatTextPanel.WrapContents = False
        '
        'ScrolPanel
        '
        Me.ScrolPanel.BackColor = System.Drawing.Color.Transparent
        Me.ScrolPanel.Controls.Add(Me.ChatTextPanel)
        Me.ScrolPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ScrolPanel.Location = New System.Drawing.Point(0, 0)
        Me.ScrolPanel.Name = "ScrolPanel"
        Me.ScrolPanel.Size = New System.Drawing.Size(400, 250)
        Me.ScrolPanel.TabIndex = 1
        '
        'ChatTextControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.ScrolPanel)
        Me.Name = "ChatTextControl"
        Me.Size = New System.Drawing.Size(400, 250)
        Me.ScrolPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ChatTextPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ScrolPanel As System.Windows.Forms.Panel
End Class
