Imports Hawk.Client.ClientValues
Imports Hawk.CoreValues
Imports System.Net.Sockets
Imports Hawk.Core.BuddyList
Imports Hawk.Client


''' <summary>
''' Receives incoming chat, buzz, file-invite, invite-reply and transfer-cancel messages and
''' republishes each as a shared event. Every entry point passes the sender's info to
''' CheckUserStatus first, and raises its event only when that returns True. A sender who is not
''' offline but missing from the buddy list is added before the event fires, so handlers can rely on
''' the sender being listed.
''' </summary>
Public Class RecieveChatMessages


    ''' <summary>
    ''' Shared events, so subscribers attach to the class itself and get messages from every caller.
    ''' </summary>
    Public Shared Event ChatMessageRecieved(ByVal ChatMsg As ChatMessage)
    Public Shared Event BuzzMessageRecieved(ByVal ChatMsg As BuzzMessage)
    Public Shared Event FileInviteRecieved(ByVal ChatMsg As FileInviteMessage)
    Public Shared Event FileInviteRplyRecieved(ByVal ChatMsg As FileInviteRplyMessage)
    Public Shared Event FileTransferCancel(ByVal ChatMsg As FileTransferCancelMessage)


    Public Shared Sub RecieveChatMessage(ByVal Message As ChatMessage)
        If CheckUserStatus(Message.Info) Then
            RaiseEvent ChatMessageRecieved(Message)
        End If
    End Sub

    Public Shared Sub ReceiveBuzzMessage(ByVal Message As BuzzMessage)
        If CheckUserStatus(Message.Info) Then
            RaiseEvent BuzzMessageRecieved(Message)
        End If
    End Sub

    Public Shared Sub FileinviteMessage(ByVal Message As FileInviteMessage)
        If CheckUserStatus(Message.Info) Then
            RaiseEvent FileInviteRecieved(Message)
        End If

    End Sub

    Public Shared Sub FileInviteRplyMessage(ByVal Message As FileInviteRplyMessage)
        If CheckUserStatus(Message.Info) Then
            RaiseEvent FileInviteRplyRecieved(Message)
        End If

    End Sub
    Public Shared Sub FileTransferCancelMessage(ByVal Message As FileTransferCancelMessage)
        If CheckUserStatus(Message.Info) Then
            RaiseEvent FileTransferCancel(Message)
        End If

    End Sub

    ''' <summary>
    ''' Returns False only for offline senders, whose messages are then dropped.
    ''' </summary>
    Private Shared Function CheckUserStatus(ByVal UserInfo As Client.IUserInfo) As Boolean

        Dim status As Boolean = False
        ' Buddy list key is UserName and MachineName joined by "@", e.g. "ann" on "desk" gives
        ' "ann@desk".
        Dim BuddyString As String = UserInfo.UserName & "@" & UserInfo.MachineName

        If UserInfo.Status <> UserStatus.Offline Then
            ' Only unknown keys are passed to UpdateBuddyList, so a known buddy is not added
            ' twice.
            If Not ClientValues.Buddylist.ContainsKey(BuddyString) Then
                UpdateBuddyList(UserInfo)
            End If
            status = True
        Else
            status = False
        End If

        Return status

    End Function
End Class
