' Routes an incoming message to the buddy-list handlers or the chat and file-transfer handlers
' according to its MessageType, pausing 50 ms before each hand-off.
Imports Hawk.Messages.Transport
Imports Hawk.Client

Namespace Global.Hawk.Messages
Public Class MessageClassification

    ''' <summary>
    ''' Msg has no declared type, so its MessageType and Info members are resolved at run time, and
    ''' an object without them fails when they are accessed.
    ''' </summary>
    Public Shared Sub RecievedMessageType(ByVal Msg)


        ' A message type with no matching Case is dropped with no action and no error.
        Select Case Msg.MessageType
            Case MessageType.BuddyStatusInfo

                ' Each branch blocks the calling thread for 50 ms before dispatching.
                System.Threading.Thread.Sleep(50)
                Hawk.Core.BuddyList.UpdateBuddyList(Msg.Info)


            Case MessageType.BuddyStatusAlert

                System.Threading.Thread.Sleep(50)
                Hawk.Core.BuddyList.BuddyStatusChanged(Msg.Info)

            Case MessageType.RecieveChatMsg
                System.Threading.Thread.Sleep(50)
                Hawk.Messages.Transport.RecieveChatMessages.RecieveChatMessage(Msg)

            Case MessageType.BuzzMsg
                System.Threading.Thread.Sleep(50)
                Hawk.Messages.Transport.RecieveChatMessages.ReceiveBuzzMessage(Msg)

            Case MessageType.FileInviteMsg
                System.Threading.Thread.Sleep(50)
                Hawk.Messages.Transport.RecieveChatMessages.FileinviteMessage(Msg)

            Case MessageType.FileInviteRplyMsg
                System.Threading.Thread.Sleep(50)
                Hawk.Messages.Transport.RecieveChatMessages.FileInviteRplyMessage(Msg)

            Case MessageType.FileTransferCancel
                System.Threading.Thread.Sleep(50)
                Hawk.Messages.Transport.RecieveChatMessages.FileTransferCancelMessage(Msg)
        End Select

    End Sub

End Class
End Namespace
