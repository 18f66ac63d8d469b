Imports System.Media
Namespace HawkBox
Public Class HawkMsgBox
    ''' <summary>
    ''' Vector from the cursor to the form's top-left corner, captured on MouseDown and added back
    ''' on MouseMove so the form keeps the point where it was grabbed.
    ''' </summary>
    Private mouseOffset As Point
    ''' <summary>
    ''' Chosen by the constructor according to the message type and played once when the form loads.
    ''' </summary>
    Private Sound As SystemSound

    ''' <summary>
    ''' Use the Unique cool designed Hawk MessageBox
    ''' </summary>
    ''' <param name="msg">Display Text</param>
    Public Sub New(ByVal msg As String)
        InitializeComponent()
        ' Same label width and left edge as the YesNo branch of the other constructor.
        HawkMsg.Width = 462
        HawkMsg.Location = New Point(21, HawkMsg.Location.Y)
        HawkMsg.Text = msg
        ' Same sound as the Information type.
        Sound = SystemSounds.Asterisk
    End Sub
    ''' <summary>
    ''' Use the Unique cool designed Hawk MessageBox
    ''' </summary>
    ''' <param name="msg">Display Text</param>
    ''' <param name="msgboxtype">Set Hawk message Type</param>
    Public Sub New(ByVal msg As String, ByVal msgboxtype As HawkMsgType)
        InitializeComponent()
        HawkMsg.Text = msg
        ' Each type pairs an icon with a sound: Exclamation with Exclamation, Information with
        ' Asterisk, Critical with Beep.
        If msgboxtype = HawkMsgType.Exclamation Then
            MsgType.Image = My.Resources.Exclamation
            Sound = SystemSounds.Exclamation
        ElseIf msgboxtype = HawkMsgType.Information Then
            MsgType.Image = My.Resources.Information
            Sound = SystemSounds.Asterisk
        ElseIf msgboxtype = HawkMsgType.Critical Then
            MsgType.Image = My.Resources.Critical
            Sound = SystemSounds.Beep
        ElseIf msgboxtype = HawkMsgType.YesNo Then
            ' YesNo sets no icon; it widens the label, shows YesBtn and turns the existing OK
            ' button into No, whose DialogResult closes the modal form with DialogResult.No.
            HawkMsg.Width = 462
            HawkMsg.Location = New Point(21, HawkMsg.Location.Y)
            YesBtn.Visible = True
            OKbtn.Text = "No"
            OKbtn.DialogResult = Windows.Forms.DialogResult.No
            Sound = SystemSounds.Asterisk
        End If
    End Sub
    Private Sub HawkMsgBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs after the constructor has set Sound, so the chosen sound plays as the box appears.
        My.Computer.Audio.PlaySystemSound(Sound)
    End Sub
    ''' <summary>
    ''' The region is rebuilt from the current Width and Height on each paint, cutting 12 pixels
    ''' diagonally off every corner; a 300x150 form gives
    ''' (0,12),(12,0),(288,0),(300,12),(300,138),(288,150),(12,150),(0,138).
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim gp As New Drawing2D.GraphicsPath()
        Dim p(7) As Point
        p(0) = New Point(0, 12)
        p(1) = New Point(12, 0)
        p(2) = New Point(Me.Width - 12, 0)
        p(3) = New Point(Me.Width, 12)
        p(4) = New Point(Me.Width, Me.Height - 12)
        p(5) = New Point(Me.Width - 12, Me.Height)
        p(6) = New Point(12, Me.Height)
        p(7) = New Point(0, Me.Height - 12)
        gp.AddPolygon(p)
        Me.Region = New Region(gp)
    End Sub
    ''' <summary>
    ''' Dragging works from both the form body and the title; the new location is the screen cursor
    ''' plus the stored offset.
    ''' </summary>
    Private Sub HawkMsgBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, HawkMsgBoxTitle.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim mousePos As Point = MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Me.Location = mousePos
        End If
    End Sub

    Private Sub HawkMsgBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, HawkMsgBoxTitle.MouseDown
        ' With Left at 100 and the cursor at 130, the offset is -30, so moving the cursor to 200
        ' puts Left at 170.
        mouseOffset = New Point(Left - MousePosition.X, Top - MousePosition.Y)
    End Sub
    Private Sub OKbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKbtn.Click
        Me.Close()
    End Sub
    Private Sub ClosePict_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClosePict.Click
        Me.Close()
    End Sub
End Class
Public Class MsgBox
    ''' <summary>
    ''' Hawk Show Modal Msgbox
    ''' </summary>
    ''' <param name="msg">text to display</param>
    Public Shared Function HawkMsgBox(ByVal msg As String)
        ' Captured by the lambda; OnUiThread runs it synchronously, so the form is assigned before
        ' Return reads its DialogResult after disposal.
        Dim _HawkMsgBox As HawkMsgBox = Nothing
        OnUiThread(Sub()
                       _HawkMsgBox = New HawkMsgBox(msg)
                       _HawkMsgBox.ShowDialog()
                       _HawkMsgBox.Dispose()
                   End Sub)
        ' With no As clause the function returns Object, so the DialogResult comes back boxed.
        Return _HawkMsgBox.DialogResult
    End Function
    ''' <summary>
    ''' Hawk Show Modal Msgbox
    ''' </summary>
    ''' <param name="msg">Text to show</param>
    ''' <param name="msgtype">HawkMsgType</param>
    Public Shared Function HawkMsgBox(ByVal msg As String, ByVal msgtype As HawkMsgType)
        Dim _HawkMsgBox As HawkMsgBox = Nothing
        OnUiThread(Sub()
                       _HawkMsgBox = New HawkMsgBox(msg, msgtype)
                       _HawkMsgBox.ShowDialog()
                       _HawkMsgBox.Dispose()
                   End Sub)
        Return _HawkMsgBox.DialogResult
    End Function
    ''' <summary>
    ''' Runs Show on the UI thread once the start has set ThreadContext, and waits for it: Mono's
    ''' windows share one X connection, which a box made on another thread can break.
    ''' </summary>
    Private Shared Sub OnUiThread(ByVal Show As Action)
        ' Without a stored context the box is shown on the calling thread.
        If CoreValues.CoreValue.ThreadContext Is Nothing Then
            Show()
        Else
            ' Send blocks until Show finishes on the context's thread; the state argument is
            ' unused.
            CoreValues.CoreValue.ThreadContext.Send(Sub(State) Show(), Nothing)
        End If
    End Sub
End Class
End Namespace
