Imports System.Net
Imports System.Net.Sockets

Namespace NetworkUtilities
Public Class NetworkUtility
    ''' <summary>
    ''' Get the IP address of this machine.
    ''' </summary>
    Public Shared Function GetLocalIPAddress() As IPAddress
        Dim localIP As IPAddress = GetLocalIPAddresses().FirstOrDefault
        Return localIP
    End Function

    Public Shared Function GetLocalIPAddresses() As IEnumerable(Of IPAddress)
        Dim hostEntry As IPHostEntry = Dns.GetHostEntry(Dns.GetHostName())
        Dim IPList As New List(Of IPAddress)
        For Each lIP As IPAddress In hostEntry.AddressList
            If lIP.AddressFamily = AddressFamily.InterNetwork Then
                IPList.Add(lIP)
            End If
        Next
        Return IPList
    End Function
End Class
End Namespace
