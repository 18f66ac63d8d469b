' Offers a file to a remote peer by serializing an invite that carries the file info and sending
' it over a new TCP connection, returning True only when every byte was sent.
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

Public Class SendFileInviteMessage

    Dim ChatSocket As Socket
    ''' <summary>
    ''' This field and MySelf are read once when the instance is created, so every invite it sends
    ''' uses the sender address and identity from that moment.
    ''' </summary>
    Dim LocalIPAddress As IPAddress = MyMachine.LocalIPAddress
    Dim MySelf As Client.UserInfo = Client.ClientValues.MySelf

    Public Function SendFileinviteMessage(ByVal RemoteIP As IPAddress, ByVal RemoteEP As IPEndPoint, ByVal Finfo As IFileInfo) As Boolean
        Dim MsgResponse As Boolean = False

        Try
            Dim FInviteMsg As New FileInviteMessage(RemoteIP, LocalIPAddress, MySelf, Finfo)
            Dim OutgoingInviteMessageInBytes() As Byte
            OutgoingInviteMessageInBytes = Serialize(FInviteMsg)

            ChatSocket = New Socket(System.Net.Sockets.AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

            ChatSocket.Connect(RemoteEP)

            Dim sendBytes As Integer = ChatSocket.Send(OutgoingInviteMessageInBytes)

            If sendBytes = OutgoingInviteMessageInBytes.Length Then MsgResponse = True : Return MsgResponse

        Catch ex As Exception

            ' On any exception the user is told that the transfer could not start, and False is
            ' returned; the socket is still closed in Finally.
            MsgBox.HawkMsgBox("Network Error File Transfer Task could not Initiated try again", HawkMsgType.Critical)

        Finally
            If ChatSocket IsNot Nothing Then ChatSocket.Close()
        End Try

        Return MsgResponse
    End Function
End Class
