Imports Hawk.Client.ClientValues
Imports Hawk.CoreValues
Imports System.Net
Imports System.Net.Sockets
Imports Hawk.Serialization.SerializationHelper
Imports Hawk.Client


''' <summary>
''' Builds a UserInfoMessage about the local user, addressed from this machine's IP to RemoteIP,
''' serializes it and writes the bytes to the given socket.
''' </summary>
Public Class GiveUserInfoMessage
    Public Sub GiveUserinfo(ByVal ClientSocket As Socket, ByVal RemoteIP As IPAddress)
        Try
            Dim InfoMessage As New UserInfoMessage(RemoteIP, MyMachine.LocalIPAddress, MySelf)
            Dim serializeInfoMessage As Byte() = Serialize(InfoMessage)

            ' The socket is not connected here, so the caller must pass one that is already
            ' connected; any exception is caught and ignored.
            ClientSocket.Send(serializeInfoMessage)
        Catch ex As Exception

        End Try

    End Sub

End Class
