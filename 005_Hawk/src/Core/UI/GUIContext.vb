' Turns contact, chat, buzz and file-transfer events into changes on the main form, the chat
' windows and the file-transfer windows. UpdateGUI, UpdateChatWindowGUI and FileTransferMessages
' are the entry points: they check the activity or message type and pass the work to private
' handlers, mostly through CoreValue.ThreadContext.Send. Two shared fields remember the sender of
' a message that arrived while its chat window was minimized, so a click on the tray balloon can
' reopen that window. Settings decide whether sounds, popups and history logging happen.
Imports Hawk.Client
Imports Hawk.Messages
Imports Hawk.CoreValues
Imports Hawk.Client.FileTransfer
Imports Hawk.HawkBox
Imports Hawk.Messages.Transport

Namespace Core.UI
Public Class GUIContext

    ''' <summary>
    ''' Set only by RecieveChatMessage when the target window is minimized, and read by ShowWindow.
    ''' Since there is one pair, a later message overwrites the earlier sender.
    ''' </summary>
    Private Shared MsgSender As String
    Private Shared MsgSenderHost As String

    ''' <summary>
    ''' LogIn adds the contact, Logout removes it, and StatusChanged updates it; those three also
    ''' run BuddyActivity for logging and popups. Update only refreshes the list entry, and any
    ''' other activity does nothing.
    ''' </summary>
    Public Shared Sub UpdateGUI(ByVal BuddyInfo As IUserInfo, ByVal UserActivity As Activity)

        If UserActivity = Activity.LogIn Then
            CoreValue.ThreadContext.Send(AddressOf AddContactUI, BuddyInfo)
            CoreValue.ThreadContext.Send(AddressOf BuddyActivity, BuddyInfo)

        ElseIf UserActivity = Activity.Logout Then
            CoreValue.ThreadContext.Send(AddressOf RemoveContactUI, BuddyInfo)
            CoreValue.ThreadContext.Send(AddressOf BuddyActivity, BuddyInfo)

        ElseIf UserActivity = Activity.StatusChanged Then
            CoreValue.ThreadContext.Send(AddressOf UpdateContactUI, BuddyInfo)
            CoreValue.ThreadContext.Send(AddressOf BuddyActivity, BuddyInfo)

        ElseIf UserActivity = Activity.Update Then
            CoreValue.ThreadContext.Send(AddressOf UpdateContactUI, BuddyInfo)
        End If

    End Sub

    Private Shared Sub AddContactUI(ByVal BuddyInfo As IUserInfo)
        Mainfrm.BuddyListControl1.AddBuddy(BuddyInfo)
    End Sub

    Private Shared Sub RemoveContactUI(ByVal BuddyInfo As IUserInfo)
        Mainfrm.BuddyListControl1.RemoveBuddy(BuddyInfo)
    End Sub

    Private Shared Sub UpdateContactUI(ByVal BuddyInfo As IUserInfo)
        ' A non-offline status goes through AddBuddy before UpdateStatus, while Offline removes
        ' the contact instead.
        If BuddyInfo.Status <> UserStatus.Offline Then
            AddContactUI(BuddyInfo)
            Mainfrm.BuddyListControl1.UpdateStatus(BuddyInfo)
        ElseIf BuddyInfo.Status = UserStatus.Offline Then
            RemoveContactUI(BuddyInfo)
        End If

    End Sub

    Private Shared Sub BuddyActivity(ByVal BuddyInfo As IUserInfo)
        Dim UserName As String
        Dim Host As String
        UserName = BuddyInfo.DisplayName
        Host = BuddyInfo.MachineName

        ' Every status is logged when logging is enabled, but only Online and Offline show a
        ' balloon; other statuses get no popup.
        If Settings.SettingsProvider.Current.Settings.GeneralSettings.EnableStatusLogging = True Then
            Dim DtRepo As New History.DataRepository
            DtRepo.LogStatus(UserName, Host, BuddyInfo.Status.ToString, DateTime.Now)
        End If

        If BuddyInfo.Status = UserStatus.Online Then
            If Settings.SettingsProvider.Current.Settings.GeneralSettings.ShowPopups = True Then
                Dim HwIcon As System.Windows.Forms.NotifyIcon = Mainfrm.HawkNotifyIcon
                HwIcon.Visible = True
                HwIcon.ShowBalloonTip(250, "Hawk LAN Messenger", UserName + " is now Online on " + Host, System.Windows.Forms.ToolTipIcon.Info)
            End If
        ElseIf BuddyInfo.Status = UserStatus.Offline Then
            If Settings.SettingsProvider.Current.Settings.GeneralSettings.ShowPopups = True Then
                Dim HwIcon As System.Windows.Forms.NotifyIcon = Mainfrm.HawkNotifyIcon
                HwIcon.Visible = True
                HwIcon.ShowBalloonTip(250, "Hawk LAN Messenger", UserName + " is now Offline from " + Host, System.Windows.Forms.ToolTipIcon.Info)
            End If
        End If
    End Sub
#Region "ChatMessage"
    Public Shared Sub UpdateChatWindowGUI(ByVal Chatmsg As Object)

        ' The two type checks are independent, so an object that is neither a ChatMessage nor a
        ' BuzzMessage is ignored.
        If TypeOf Chatmsg Is ChatMessage Then
            Dim ChatMessg As ChatMessage = CType(Chatmsg, ChatMessage)
            CoreValue.ThreadContext.Send(AddressOf RecieveChatMessage, ChatMessg)

        End If

        If TypeOf Chatmsg Is BuzzMessage Then
            Dim BuzzMessg As BuzzMessage = CType(Chatmsg, BuzzMessage)
            CoreValue.ThreadContext.Send(AddressOf ReceiveBuzzMessage, BuzzMessg)

        End If

    End Sub

    Private Shared Sub RecieveChatMessage(ByVal ChatMessg As ChatMessage)
        Dim UserName = ChatMessg.Info.UserName
        Dim Host = ChatMessg.Info.MachineName
        Dim DisplayName = ChatMessg.Info.DisplayName
        ' Window key is the user name, "@" and the upper-cased host. For example, "ann" on "pc-7"
        ' gives "ann@PC-7". ShowWindow and ReceiveBuzzMessage build the same form.
        Dim TargetName As String = UserName + "@" + Host.ToUpper
        Dim ChtWindow As ChatWindowFrm = ContactList.BuddyChatWind.Item(TargetName)

        If Settings.SettingsProvider.Current.Settings.ChatSettings.AudioAlerts = True Then
            My.Computer.Audio.Play(My.Resources.receive, AudioPlayMode.Background)

        End If
        With ChtWindow
            .ShowMe()
            ' TopMost is switched on only while the text is added, which lifts the window above
            ' others without leaving it pinned.
            .TopMost = True
            .ChatTextControl1.AddChatText(DisplayName, ChatMessg.Message)
            .TopMost = False
        End With

        Dim DtRepo As New History.DataRepository

        If Settings.SettingsProvider.Current.Settings.ChatSettings.EnableLogging = True Then
            ' History records the session ID, the sender's display name, the local user's display
            ' name, the text and the time.
            DtRepo.LogHistory(CoreValue.SessionID.ToString(), DisplayName, Client.ClientValues.MySelf.DisplayName, ChatMessg.Message, DateTime.Now)
        End If

        If ChtWindow.WindowState = FormWindowState.Minimized Then

            If Settings.SettingsProvider.Current.Settings.ChatSettings.ShowPopups = True Then
                Dim HwIcon As System.Windows.Forms.NotifyIcon = Mainfrm.HawkNotifyIcon
                ' The balloon shows only the first character of the message, followed by dots.
                HwIcon.ShowBalloonTip(1000, "New Message From " + DisplayName, ChatMessg.Message(0) + "..............", ToolTipIcon.Info)

            End If

            MsgSender = ChatMessg.Info.UserName
            MsgSenderHost = ChatMessg.Info.MachineName
            ' A balloon click reopens the window of the last stored sender; ShowWindow
            ' unsubscribes itself after it runs.
            AddHandler Mainfrm.HawkNotifyIcon.BalloonTipClicked, AddressOf ShowWindow
        End If

    End Sub
    Private Shared Sub ShowWindow(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim TargetName As String = MsgSender + "@" + MsgSenderHost.ToUpper
        Dim ChtWindow = ContactList.BuddyChatWind.Item(TargetName)

        ' Switching to Maximized and then Normal brings a minimized window back at its normal
        ' size.
        ChtWindow.WindowState = FormWindowState.Maximized
        ChtWindow.WindowState = FormWindowState.Normal

        RemoveHandler Mainfrm.HawkNotifyIcon.BalloonTipClicked, AddressOf ShowWindow
    End Sub

    Private Shared Sub ReceiveBuzzMessage(ByVal BuzzMessg As BuzzMessage)

        Dim UserName = BuzzMessg.Info.UserName
        Dim Host = BuzzMessg.Info.MachineName
        Dim DisplayName = BuzzMessg.Info.DisplayName
        Dim TargetName As String = UserName + "@" + Host.ToUpper
        Dim ChtWindow As ChatWindowFrm = ContactList.BuddyChatWind.Item(TargetName)
        With ChtWindow
            ' A minimized window is restored the same way as in ShowWindow before it is shown.
            If .WindowState = FormWindowState.Minimized Then
                .WindowState = FormWindowState.Maximized
                .WindowState = FormWindowState.Normal
            End If
            .Show()
            .TopMost = True
            ' Passing the literal "Buzz" makes AddChatText colour that word red. The window is
            ' handed to Transport.Buzz.BuzzMessage while TopMost is still on.
            .ChatTextControl1.AddChatText(DisplayName, "Buzz")
            Transport.Buzz.BuzzMessage(ChtWindow)
            .TopMost = False
        End With

        Dim DtRepo As New History.DataRepository
        If Settings.SettingsProvider.Current.Settings.ChatSettings.EnableLogging = True Then
        DtRepo.LogHistory(CoreValue.SessionID.ToString(), DisplayName, Client.ClientValues.MySelf.DisplayName, "Buzz", DateTime.Now)
        End If

    End Sub
#End Region

#Region "FileMessages"
    Public Shared Sub FileTransferMessages(ByVal Filemsg As Object)

        ' Invites and replies are handled directly on the calling thread; only cancellation goes
        ' through ThreadContext.Send.
        If TypeOf Filemsg Is FileInviteMessage Then
            Dim FileInvtMesg As FileInviteMessage = CType(Filemsg, FileInviteMessage)
            FileInviteMessage(FileInvtMesg)
        End If

        If TypeOf Filemsg Is FileInviteRplyMessage Then
            Dim FileInvtRplyMesg As FileInviteRplyMessage = CType(Filemsg, FileInviteRplyMessage)
            FileInviteRplyMessage(FileInvtRplyMesg)
        End If

        If TypeOf Filemsg Is FileTransferCancelMessage Then
            Dim FileTransferCancelMesg As FileTransferCancelMessage = CType(Filemsg, FileTransferCancelMessage)
            CoreValue.ThreadContext.Send(AddressOf FileTransferCancelMessage, FileTransferCancelMesg)

        End If
    End Sub
    Private Shared Sub FileInviteMessage(ByVal FileInvtMesg As FileInviteMessage)

        Dim UserName = FileInvtMesg.SenderName
        Dim Info As IUserInfo = FileInvtMesg.Info
        Dim FileInfo As IFileInfo = FileInvtMesg.FileInfo
        Dim FileName = FileInvtMesg.FileInfo.FileName
        Dim FileSize = FileInvtMesg.FileInfo.FileSize
        Dim SessionId As Guid = FileInvtMesg.SessionID

        Dim FileInviteMessg As New SendFileInviteRplyMessage

        Dim MessageText As String = UserName + " Sending.... " + FileName + vbCrLf + "File Size " + FileSize + vbCrLf + "Accept to Receive File "
        ' The message-box result is cast to DialogResult; only Yes accepts, and any other result
        ' sends a decline.
        Dim ReplyMessageAction As DialogResult = CType(HawkBox.MsgBox.HawkMsgBox(MessageText, HawkMsgType.YesNo), DialogResult)

        If ReplyMessageAction = DialogResult.Yes Then
            ' The invite's SessionID is echoed back, and the sender compares it with its own
            ' CoreValue.SessionID before it starts sending.
            ' Receiving starts before the acceptance reply is sent, so the sender finds it listening.
            FileTransfer.FileTransferHandler.FileTransferReceive(FileInfo, Info)
            FileInviteMessg.SendFileinviteReplyMessage(FileInvtMesg.Sender, FileInvtMesg.Info.ChatEndPoint, FileInfo, True, SessionId)
        Else
            FileInviteMessg.SendFileinviteReplyMessage(FileInvtMesg.Sender, FileInvtMesg.Info.ChatEndPoint, FileInfo, False, SessionId)
        End If
    End Sub
    Private Shared Sub FileInviteRplyMessage(ByVal FileInvtRplyMesg As FileInviteRplyMessage)

        Dim Info As IUserInfo = FileInvtRplyMesg.Info
        Dim FileInfo As IFileInfo = FileInvtRplyMesg.FileInfo
        Dim FileName = FileInvtRplyMesg.FileInfo.FileName
        Dim SessionId As Guid = FileInvtRplyMesg.SessionID
        Dim ReplyAction = FileInvtRplyMesg.FAction
        ' Transfer windows are looked up by file name alone.
        Dim FileTranswind As FileTransferfrm = FileTransfer.FileTransferHandler.FileTransferWindow.Item(FileName)

        ' Accepted with a matching session starts sending, and accepted with another session
        ' cancels. Declined with a matching session closes the window, and declined with another
        ' session does nothing.
        If ReplyAction = True Then
            If SessionId = CoreValue.SessionID Then
                FileTransfer.FileTransferHandler.FileTransferSend(FileInfo, Info)
            Else
                FileTransfer.FileTransferHandler.FileTranferCanceled(FileInfo, Info)
            End If
        Else
            If SessionId = CoreValue.SessionID Then
                FileTranswind.DisposeWindow(False)
            End If
        End If


    End Sub

    Private Shared Sub FileTransferCancelMessage(ByVal FileTransferCancelMesg As FileTransferCancelMessage)

        Dim FileName = FileTransferCancelMesg.FileInfo.FileName
        Dim FileTranswind As FileTransferfrm = FileTransfer.FileTransferHandler.FileTransferWindow.Item(FileName)
        ' Any exception from either call is swallowed, and a failure in CancelTransfer also skips
        ' DisposeWindow.
        Try
            FileTranswind.CancelTransfer()
            FileTranswind.DisposeWindow(False)
        Catch ex As Exception

        End Try

    End Sub
#End Region

End Class
End Namespace
