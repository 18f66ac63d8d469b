Imports Hawk.History
Imports Hawk.CoreValues
Imports Hawk.Client
Imports Hawk.HawkBox
Imports Hawk.Messages
Imports Hawk.Core
Imports Hawk.FileTransfer
Imports Hawk.Services
Imports Hawk.Settings
Imports System.IO
Imports System.Threading
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Net

Public Class ChatWindowFrm

    Dim mouseOffset As Point
    Private _BuddyName As String
    Private ChatMessage As New Messages.Transport.SendChatMessage()
    Private BuzzMessage As New Messages.Transport.SendBuzzMessage
    Private History As New DataRepository
    Private buddyIP As System.Net.IPAddress
    Private buddyinfo As Client.UserInfo
    Private buddyPic As Bitmap
    Private HawkPing As New Services.PingService
    Private WithEvents ShareScreen As New ScreenPresenceService()
    Private stopsrvc As New ScrnShreStop(Me)

    Public Sub New(ByVal buddyname As String, ByVal buddyhost As String, ByVal userinfo As Client.UserInfo)
        Me.InitializeComponent()
        buddyinfo = userinfo
        buddyIP = userinfo.IPaddress
        _BuddyName = userinfo.DisplayName
        buddyPic = userinfo.DisplayImage
        Me.Text = _BuddyName & " - [" & userinfo.Status.ToString & " ]"
        Me.HawkUserTitle.Text = _BuddyName ' Form ToolStrip Title Label 
        Me.HawkUserName.Text = _BuddyName 'Profile Name
        Me.Comp.Text = buddyinfo.MachineName
        Me.IP.Text = buddyIP.ToString
        Me.Status.Text = userinfo.Status.ToString
        Me.DisplayPict.Image = buddyPic

        Me.StatusPic.Image = SetStatusImage(buddyinfo.Status)

    End Sub

#Region "Load & Drag"

    Private Sub ChatWindowFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChatText.Focus()
    End Sub

    Private Sub ChatWindowFrm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, HawkUserTitle.MouseDown
        If e.Button = MouseButtons.Left Then
            mouseOffset = New Point(Left - MousePosition.X, Top - MousePosition.Y)
        End If
    End Sub

    Private Sub ChatWindowFrm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, HawkUserTitle.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim mousePos As Point = MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
    End Sub

#End Region

#Region "Rounded Corner Code"

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim gp As New GraphicsPath()
        Dim points As Point() = New Point(7) {}
        points(0) = New Point(0, 12)
        points(1) = New Point(12, 0)
        points(2) = New Point(Width - 12, 0)
        points(3) = New Point(Width, 12)
        points(4) = New Point(Width, Height - 12)
        points(5) = New Point(Width - 12, Height)
        points(6) = New Point(12, Height)
        points(7) = New Point(0, Height - 12)
        gp.AddPolygon(points)
        Region = New Region(gp)
    End Sub

#End Region

#Region "Show and Hide"

    Public Sub ShowMe()
        If Not Visible Then

            If SettingsProvider.Current.Settings.GeneralSettings.ShowAnimation Then
                Dim Fsize As Size = Me.Size
                Dim StepHeight As Integer = CInt(Me.Height / 25)
                Dim StepWidth As Integer = CInt(Me.Width / 25)
                Dim LastControl As Integer = Me.Controls.Count - 1

                Me.Height = 0
                Me.Width = 0
                Me.Show()
                For y As Integer = 0 To LastControl
                    Me.Controls(y).Hide()
                Next
                For c As Integer = 1 To 25
                    Me.Height = Me.Height + StepHeight
                    Me.Width = Me.Width + StepWidth
                    Me.Refresh()
                Next
                For y As Integer = 0 To LastControl
                    Me.Controls(y).Show()
                Next
                Me.Size = Fsize
            Else
                Me.Show()
            End If
        End If
    End Sub

    Public Sub HideMe()
        If SettingsProvider.Current.Settings.GeneralSettings.ShowAnimation Then
            Dim Fsize As Size = Me.Size
            Dim StepHeight As Integer = CInt(Me.Height / 25)
            Dim StepWidth As Integer = CInt(Me.Width / 25)
            Dim ControlCount As Integer = Me.Controls.Count
            For y As Integer = 0 To ControlCount - 1
                Me.Controls(y).Hide()
            Next
            For c As Integer = 1 To 25
                Me.Height = Me.Height - StepHeight
                Me.Width = Me.Width - StepWidth
                Me.Refresh()
            Next
            For y As Integer = 0 To ControlCount - 1
                Me.Controls(y).Show()
            Next
            Me.Hide()
            Me.Size = Fsize
        Else
            Me.Hide()
        End If
    End Sub

#End Region

#Region "Hawk User Details"

    Public Sub UpdateInfo(ByVal UInfo As IUserInfo)
        Me.buddyinfo.Status = UInfo.Status
        Me.buddyPic = UInfo.DisplayImage
        Me._BuddyName = UInfo.DisplayName
        Me.Text = _BuddyName & " - [ " & Me.buddyinfo.Status.ToString & " ]"
        Me.HawkUserTitle.Text = _BuddyName
        Me.HawkUserName.Text = _BuddyName
        Me.Comp.Text = buddyinfo.MachineName
        Me.IP.Text = buddyIP.ToString
        Me.Status.Text = Me.buddyinfo.Status.ToString
        Me.DisplayPict.Image = buddyPic
        StatusPic.Image = SetStatusImage(buddyinfo.Status)
    End Sub

    Private Overloads Function SetStatusImage(ByVal status As Client.UserStatus) As Bitmap
        Dim clientStatus As Bitmap = Nothing
        Select Case status
            Case Client.UserStatus.Online
                clientStatus = My.Resources.online
            Case Client.UserStatus.Busy
                clientStatus = My.Resources.busy
            Case Client.UserStatus.BeRightBack
                clientStatus = My.Resources.rightback
            Case Client.UserStatus.Away
                clientStatus = My.Resources.away
            Case Client.UserStatus.Offline
                clientStatus = My.Resources.offline
        End Select
        Return clientStatus
    End Function

#End Region

#Region "Chat Actions"

    Private Sub ChatText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChatText.TextChanged
        If ChatText.TextLength > 0 Then
            If ChatText.Text.Trim <> Nothing Then
                ChatSendBtn.Enabled = True
            End If
        Else
            ChatSendBtn.Enabled = False
        End If
    End Sub

    Private Sub ChatSendBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChatSendBtn.Click
        Dim msg As String = ChatText.Text
        If buddyinfo.Status <> Client.UserStatus.Offline And ClientValues.MySelf.Status <> Client.UserStatus.Offline Then
            If HawkPing.HawkPing(buddyIP, buddyinfo.MachineName) Then
                If ChatMessage.SendChatMessage(buddyIP, buddyinfo.ChatEndPoint, msg) Then
                    If SettingsProvider.Current.Settings.ChatSettings.AudioAlerts Then
                        My.Computer.Audio.Play(My.Resources.send, AudioPlayMode.Background)
                    End If
                    ChatText.Text = String.Empty
                    ChatTextControl1.AddChatText("ME", msg)
                    If SettingsProvider.Current.Settings.ChatSettings.EnableLogging Then
                        History.LogHistory(CoreValue.SessionID.ToString(), Client.ClientValues.MySelf.DisplayName, buddyinfo.DisplayName, msg, Date.Now)
                    End If
                End If
            Else
                MsgBox.HawkMsgBox((buddyinfo.DisplayName & " is not Available try again later"), HawkMsgType.Critical)
                BuddyList.BuddyLogOut(buddyinfo.MachineName)
            End If
        Else
            If ClientValues.MySelf.Status = Client.UserStatus.Offline Then
                MsgBox.HawkMsgBox("You are Offline to send Message turn to Online Mode", HawkMsgType.Exclamation)
            Else
                If buddyinfo.Status = Client.UserStatus.Offline Then
                    MsgBox.HawkMsgBox((buddyinfo.DisplayName & " is not Available try again later"), HawkMsgType.Critical)
                End If
            End If
        End If
        ChatText.Focus()
    End Sub

#Region "stuff"

    Private Sub ChatWindowFrm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ChatText.Clear()
    End Sub

#End Region

#End Region

#Region "Tool Strip Menu"

    Private Sub SendFIleToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendFIleToolStripButton.Click
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        OpenFileDialog1.Filter = "All files (*.*)|*.*"
        OpenFileDialog1.Title = "Select a File to Send....."
        OpenFileDialog1.RestoreDirectory = True
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim toSendFilePath As String = OpenFileDialog1.FileName
            Dim toSendFileName As String = OpenFileDialog1.SafeFileName
            Dim invite As New FileInviteData(toSendFilePath, toSendFileName)
            Try
                invite.SendFileInviteData(buddyIP, buddyinfo)
            Catch ex As Exception
                MsgBox.HawkMsgBox("Cannot read file from disk. Original error: " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub BuzzToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuzzToolStripButton.Click
        If buddyinfo.Status <> Client.UserStatus.Offline And ClientValues.MySelf.Status <> Client.UserStatus.Offline Then
            If HawkPing.HawkPing(buddyIP, buddyinfo.MachineName) Then
                If BuzzMessage.SendBuzz(buddyIP, buddyinfo.ChatEndPoint) Then
                    With Me
                        .ChatText.Clear()
                        .ChatTextControl1.AddChatText("ME", "Buzz")
                        Messages.Transport.Buzz.BuzzMessage(Me)
                        If SettingsProvider.Current.Settings.ChatSettings.EnableLogging Then
                            History.LogHistory(CoreValue.SessionID.ToString(), Client.ClientValues.MySelf.DisplayName, buddyinfo.DisplayName, "Buzz", Date.Now)
                        End If
                    End With
                End If
            Else
                MsgBox.HawkMsgBox((buddyinfo.DisplayName & " is not Available try again later"), HawkMsgType.Critical)
                BuddyList.BuddyLogOut(buddyinfo.MachineName)
            End If
        Else
            If ClientValues.MySelf.Status = Client.UserStatus.Offline Then
                MsgBox.HawkMsgBox("You are Offline to Buzz '" & buddyinfo.DisplayName & "' turn to Online Mode", HawkMsgType.Exclamation)
            Else
                If buddyinfo.Status = Client.UserStatus.Offline Then
                    MsgBox.HawkMsgBox((buddyinfo.DisplayName & " is not Available try again later"), HawkMsgType.Critical)
                End If
            End If
        End If
        ChatText.Focus()
    End Sub

    Private Sub ScrnShareToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrnShareToolStripButton.Click
        If buddyinfo.Status <> Client.UserStatus.Offline And ClientValues.MySelf.Status <> Client.UserStatus.Offline Then
            If HawkPing.HawkPing(buddyIP, buddyinfo.MachineName) Then
                ShareScreen.StartScreenPresenceService(buddyIP)
                ScrnShareToolStripButton.Enabled = False
                stopsrvc.Show()
            Else
                MsgBox.HawkMsgBox((buddyinfo.DisplayName & " is not Available try again later"), HawkMsgType.Critical)
                BuddyList.BuddyLogOut(buddyinfo.MachineName)
            End If
        Else
            If ClientValues.MySelf.Status = Client.UserStatus.Offline Then
                MsgBox.HawkMsgBox("You are Offline to Share Screen with '" & buddyinfo.DisplayName & "' turn to Online Mode", HawkMsgType.Exclamation)
            Else
                If buddyinfo.Status = Client.UserStatus.Offline Then
                    MsgBox.HawkMsgBox((buddyinfo.DisplayName & " is not Available try again later"), HawkMsgType.Critical)
                End If
            End If
        End If
        ChatText.Focus()
    End Sub

    Public Sub StopScrennSharing()
        ShareScreen.StopScreenPresenceService()
        CoreValue.ThreadContext.Send(AddressOf StopScrnShareService, Nothing)
    End Sub

    Public Sub StopScrnService() Handles ShareScreen.StopShreService
        CoreValue.ThreadContext.Send(AddressOf StopScrnShareService, Nothing)
    End Sub

    Public Sub StopScrnShareService()
        stopsrvc.Hide()
        System.Threading.Thread.Sleep(500)
        ScrnShareToolStripButton.Enabled = True
    End Sub

#End Region

#Region "Toolbox Menu"

    Private Sub MinChat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinChat.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub CloseChat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseChat.Click
        Me.Close()
    End Sub

#End Region

End Class
