' Tells a remote peer that a file transfer is cancelled by sending a serialized cancel message
' with the file info over a new TCP connection.
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.IPAddress
Imports Hawk.Client.ClientValues
Imports Hawk.CoreValues
Imports Hawk.Client.FileTransfer
Imports Hawk.Serialization.SerializationHelper
Imports Hawk.Messages
Imports Hawk.HawkBox.MsgBox
Public Class SendFileTransferCancelMessage
    Dim ChatSocket As Socket
    Dim LocalIPAddress As IPAddress = MyMachine.LocalIPAddress
    ''' <summary>
    ''' The sender address and identity are captured when the instance is constructed, not on each
    ''' call.
    ''' </summary>
    Dim MySelf As Client.UserInfo = Client.ClientValues.MySelf

    Public Function SendFileTranfserCancelMessage(ByVal RemoteIP As IPAddress, ByVal RemoteEP As IPEndPoint, ByVal Finfo As IFileInfo) As Boolean
        Dim MsgResponse As Boolean = False

        Try
            Dim FInviteMsg As New Messages.FileTransferCancelMessage(RemoteIP, LocalIPAddress, MySelf, Finfo)
            Dim OutgoingInviteMessageInBytes() As Byte
            OutgoingInviteMessageInBytes = Serialize(FInviteMsg)

            ChatSocket = New Socket(System.Net.Sockets.AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

            ChatSocket.Connect(RemoteEP)

            Dim sendBytes As Integer = ChatSocket.Send(OutgoingInviteMessageInBytes)

            ' A full write returns True, while a short write or any exception yields False, and
            ' unlike the other senders this one shows no dialog on failure.
            If sendBytes = OutgoingInviteMessageInBytes.Length Then MsgResponse = True : Return MsgResponse

        Catch ex As Exception

        Finally
            If ChatSocket IsNot Nothing Then ChatSocket.Close()
        End Try

        Return MsgResponse
    End Function
End Class
