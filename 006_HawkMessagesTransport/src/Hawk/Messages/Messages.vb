Imports Hawk.Client
Imports Hawk.Client.FileTransfer
Imports Hawk.CoreValues

Namespace Global.Hawk.Messages
Public Enum MessageType
    BuddyStatusInfo
    BuddyStatusAlert
    RecieveChatMsg
    BuzzMsg
    FileInviteMsg
    FileInviteRplyMsg
    FileTransferCancel
End Enum

''' <summary>
''' What every message carries: its kind and its sender's info, display name and IP address.
''' The remote IP the senders pass names the receiver only by where the message is sent.
''' </summary>
<Serializable()> _
Public MustInherit Class HawkMessage
    Public ReadOnly Property MessageType As MessageType
    Public ReadOnly Property Info As UserInfo
    Public ReadOnly Property SenderName As String
    Public ReadOnly Property Sender As IPAddress

    Protected Sub New(ByVal Kind As MessageType, ByVal LocalIP As IPAddress, ByVal UInfo As UserInfo)
        MessageType = Kind
        Info = UInfo
        SenderName = UInfo.DisplayName
        Sender = LocalIP
    End Sub
End Class

<Serializable()> _
Public Class UserInfoMessage
    Inherits HawkMessage
    Public Sub New(ByVal RemoteIP As IPAddress, ByVal LocalIP As IPAddress, ByVal UInfo As UserInfo)
        MyBase.New(Messages.MessageType.BuddyStatusInfo, LocalIP, UInfo)
    End Sub
End Class

<Serializable()> _
Public Class UserUpdateMessage
    Inherits HawkMessage
    Public Sub New(ByVal RemoteIP As IPAddress, ByVal LocalIP As IPAddress, ByVal UInfo As UserInfo)
        MyBase.New(Messages.MessageType.BuddyStatusAlert, LocalIP, UInfo)
    End Sub
End Class

<Serializable()> _
Public Class ChatMessage
    Inherits HawkMessage
    Public ReadOnly Property Message As String

    Public Sub New(ByVal RemoteIP As IPAddress, ByVal Text As String, ByVal LocalIP As IPAddress, ByVal UInfo As UserInfo)
        MyBase.New(Messages.MessageType.RecieveChatMsg, LocalIP, UInfo)
        Message = Text
    End Sub
End Class

<Serializable()> _
Public Class BuzzMessage
    Inherits HawkMessage
    Public ReadOnly Property Message As String

    Public Sub New(ByVal RemoteIP As IPAddress, ByVal LocalIP As IPAddress, ByVal UInfo As UserInfo, ByVal Text As String)
        MyBase.New(Messages.MessageType.BuzzMsg, LocalIP, UInfo)
        Message = Text
    End Sub
End Class

''' <summary>
''' Carries the sender's SessionID, which the reply brings back.
''' </summary>
<Serializable()> _
Public Class FileInviteMessage
    Inherits HawkMessage
    Public ReadOnly Property FileInfo As IFileInfo
    Public ReadOnly Property SessionID As Guid = CoreValue.SessionID

    Public Sub New(ByVal RemoteIP As IPAddress, ByVal LocalIP As IPAddress, ByVal UInfo As UserInfo, ByVal Finfo As IFileInfo)
        MyBase.New(Messages.MessageType.FileInviteMsg, LocalIP, UInfo)
        FileInfo = Finfo
    End Sub
End Class

<Serializable()> _
Public Class FileInviteRplyMessage
    Inherits HawkMessage
    Public ReadOnly Property FileInfo As IFileInfo
    Public ReadOnly Property FAction As Boolean
    Public ReadOnly Property SessionID As Guid

    Public Sub New(ByVal RemoteIP As IPAddress, ByVal LocalIP As IPAddress, ByVal UInfo As UserInfo, ByVal Finfo As IFileInfo, ByVal Reply As Boolean, ByVal ClientSessionID As Guid)
        MyBase.New(Messages.MessageType.FileInviteRplyMsg, LocalIP, UInfo)
        FileInfo = Finfo
        FAction = Reply
        SessionID = ClientSessionID
    End Sub
End Class

<Serializable()> _
Public Class FileTransferCancelMessage
    Inherits HawkMessage
    Public ReadOnly Property FileInfo As IFileInfo

    Public Sub New(ByVal RemoteIP As IPAddress, ByVal LocalIP As IPAddress, ByVal UInfo As UserInfo, ByVal Finfo As IFileInfo)
        MyBase.New(Messages.MessageType.FileTransferCancel, LocalIP, UInfo)
        FileInfo = Finfo
    End Sub
End Class
End Namespace
