Imports System.Net.NetworkInformation

Namespace Services
''' <summary>
''' Checks that a colleague's machine answers before a chat, buzz or share.
''' </summary>
Public Class PingService
    Public Function HawkPing(ByVal IP As IPAddress, ByVal MachineName As String) As Boolean
        Try
            Using HawkPinger As New Ping
                Return HawkPinger.Send(IP, 1000).Status = IPStatus.Success
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
End Namespace
