' Sends a single buzz to a remote peer: the message is serialized, written over a new TCP
' connection, and the socket is closed whether or not the send succeeded.
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.IPAddress
Imports Hawk.Client.ClientValues
Imports Hawk.CoreValues
Imports Hawk.Serialization.SerializationHelper
Imports Hawk.Messages
Imports Hawk.HawkBox
Imports Hawk.HawkBox.MsgBox

Public Class SendBuzzMessage
    Dim ChatSocket As Socket

    Public Function SendBuzz(ByVal RemoteIP As IPAddress, ByVal RemoteEP As IPEndPoint) As Boolean
        Dim MsgResponse As Boolean = False

        Try
            Dim ChatMsg As New BuzzMessage(RemoteIP, MyMachine.LocalIPAddress, MySelf, "Buzz")
            Dim OutgoingChatMessageInBytes() As Byte
            OutgoingChatMessageInBytes = Serialize(ChatMsg)


            ChatSocket = New Socket(System.Net.Sockets.AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

            ChatSocket.Connect(RemoteEP)

            Dim sendBytes As Integer = ChatSocket.Send(OutgoingChatMessageInBytes)

            ' Returns True only when Send reports that every byte was written, and the Finally
            ' close still runs after this Return; a short send falls through and returns False.
            If sendBytes = OutgoingChatMessageInBytes.Length Then MsgResponse = True : Return MsgResponse

        Catch ex As Exception

            ' A failure while serializing, connecting or sending lands here, and the caller gets
            ' False after this dialog.
            MsgBox.HawkMsgBox("Network Error Message could not delivered to target try again", HawkMsgType.Critical)

        Finally
            If ChatSocket IsNot Nothing Then ChatSocket.Close()
        End Try

        Return MsgResponse
    End Function

End Class
