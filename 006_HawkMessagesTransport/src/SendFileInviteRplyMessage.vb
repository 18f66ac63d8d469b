' Answers a received file invite by sending the accept or decline flag, the file info and a
' session ID to the peer over a new TCP connection, then closes the socket and reports whether
' every byte went out.
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.IPAddress
Imports Hawk.Client.ClientValues
Imports Hawk.CoreValues
Imports Hawk.Client.FileTransfer
Imports Hawk.Serialization.SerializationHelper
Imports Hawk.Messages
Imports Hawk.HawkBox
Imports Hawk.HawkBox.MsgBox

Public Class SendFileInviteRplyMessage
    Dim ChatSocket As Socket
    Dim LocalIPAddress As IPAddress = MyMachine.LocalIPAddress
    Dim MySelf As Client.UserInfo = Client.ClientValues.MySelf

    ''' <summary>
    ''' FRply is the answer being sent back, and ClientSessionID is passed into the reply message
    ''' alongside it.
    ''' </summary>
    Public Function SendFileinviteReplyMessage(ByVal RemoteIP As IPAddress, ByVal RemoteEP As IPEndPoint, ByVal Finfo As IFileInfo, ByVal FRply As Boolean, ByVal ClientSessionID As Guid) As Boolean
        Dim MsgResponse As Boolean = False

        Try
            Dim FRplyMsg As New FileInviteRplyMessage(RemoteIP, LocalIPAddress, MySelf, Finfo, FRply, ClientSessionID)
            Dim OutgoingInviteMessageInBytes() As Byte
            OutgoingInviteMessageInBytes = Serialize(FRplyMsg)

            ChatSocket = New Socket(System.Net.Sockets.AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

            ChatSocket.Connect(RemoteEP)

            Dim sendBytes As Integer = ChatSocket.Send(OutgoingInviteMessageInBytes)

            If sendBytes = OutgoingInviteMessageInBytes.Length Then MsgResponse = True : Return MsgResponse

        Catch ex As Exception

            ' Only a failed acceptance shows a dialog; a failed decline returns False without
            ' telling the user.
            If FRply = True Then
                MsgBox.HawkMsgBox("Network Error could not Start File Transfer Task. Try Again", HawkMsgType.Critical)
            End If


        Finally
            If ChatSocket IsNot Nothing Then ChatSocket.Close()
        End Try

        Return MsgResponse
    End Function
End Class
