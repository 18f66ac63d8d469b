Imports System.Net
Imports System.Net.Sockets
Imports Hawk.CoreValues
Imports Hawk.Client.ClientValues
Imports Hawk.Client

''' <summary>
''' Sets the local user's status, then notifies every connected peer by sending it a
''' UserUpdateMessage over TCP port 7779.
''' </summary>
Public Class UpdateStatus

    ''' <summary>
    ''' One sender is shared across all calls, so its LocalUser is fixed when UpdateStatus is
    ''' created.
    ''' </summary>
    Dim GiveUpdateMessage As New GiveUserUpdateMessage

    Public Sub UpdateMystatus(ByVal Status As UserStatus)
        MySelf.Status = Status
        Try
            For Each PeerIP As IPAddress In ConnectedPeers.Values
                ' A failure with one peer is caught here, so the remaining peers are still
                ' notified.
                Try
                    ' A new socket per peer, since Giveupdate connects it and it is closed after
                    ' each send.
                    Dim ClientSocket As New System.Net.Sockets.Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
                    Dim RemoteEP As New IPEndPoint(PeerIP, 7779)
                    GiveUpdateMessage.Giveupdate(ClientSocket, PeerIP, RemoteEP)
                    ClientSocket.Close()
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try

    End Sub
End Class
