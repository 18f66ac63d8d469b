Imports Hawk.Client.ClientValues
Imports Hawk.CoreValues
Imports System.Net
Imports System.Net.Sockets
Imports Hawk.Serialization.SerializationHelper
Imports Hawk.Client

''' <summary>
''' Sends a UserUpdateMessage about the local user to a peer, connecting the supplied socket to the
''' peer's endpoint before writing the serialized bytes.
''' </summary>
Public Class GiveUserUpdateMessage
    ''' <summary>
    ''' Read once when the instance is created, not on each Giveupdate call.
    ''' </summary>
    Dim LocalUser As UserInfo = ClientValues.MySelf
    Public Sub Giveupdate(ByVal ClientSocket As Socket, ByVal RemoteIP As IPAddress, ByVal RemoteEP As IPEndPoint)
        Try
            Dim InfoMessage As New UserUpdateMessage(RemoteIP, MyMachine.LocalIPAddress, LocalUser)
            Dim serializeInfoMessage As Byte() = Serialize(InfoMessage)
            ' The caller passes an unconnected socket; if connecting fails, the send is skipped.
            ClientSocket.Connect(RemoteEP)

            ClientSocket.Send(serializeInfoMessage)
        Catch ex As Exception

        End Try

    End Sub
End Class
