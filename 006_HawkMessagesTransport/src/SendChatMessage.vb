Imports System.Net
Imports System.Net.Sockets
Imports System.Net.IPAddress
Imports Hawk.Client.ClientValues
Imports Hawk.CoreValues
Imports Hawk.Serialization.SerializationHelper
Imports Hawk.Messages
Imports Hawk.HawkBox
Imports Hawk.HawkBox.MsgBox

''' <summary>
''' Builds a chat message for a remote host, serializes it and sends the bytes over a new TCP
''' connection, returning True only when every byte was sent.
''' </summary>
Public Class SendChatMessage
    ''' <summary>
    ''' Shared by calls on the same instance; each call that reaches the connect step assigns a new
    ''' socket, which Finally closes.
    ''' </summary>
    Dim ChatSocket As Socket

    Public Function SendChatMessage(ByVal RemoteIP As IPAddress, ByVal RemoteEP As IPEndPoint, ByVal ChatMessage As String) As Boolean
        Dim MsgResponse As Boolean = False

        Try
            ' RemoteIP only goes into the message payload, while the connection uses RemoteEP, and
            ' nothing checks that the two match.
            Dim ChatMsg As New ChatMessage(RemoteIP, ChatMessage, MyMachine.LocalIPAddress, MySelf)
            Dim OutgoingChatMessageInBytes() As Byte
            OutgoingChatMessageInBytes = Serialize(ChatMsg)


            ChatSocket = New Socket(System.Net.Sockets.AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

            ChatSocket.Connect(RemoteEP)

            Dim sendBytes As Integer = ChatSocket.Send(OutgoingChatMessageInBytes)

            ' A short send leaves the result False without any message box.
            If sendBytes = OutgoingChatMessageInBytes.Length Then MsgResponse = True

        Catch ex As Exception

            ' A failure in serialization, connect or send lands here and leaves the result False.
            MsgBox.HawkMsgBox("Network Error try again", HawkMsgType.Critical)

        Finally
            If ChatSocket IsNot Nothing Then ChatSocket.Close()
        End Try

        Return MsgResponse
    End Function

End Class
