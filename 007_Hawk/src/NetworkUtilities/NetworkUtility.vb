Imports System.Net
Imports System.Net.Sockets

Namespace NetworkUtilities
Public Class NetworkUtility
    ''' <summary>
    ''' Get the IP address of this machine.
    ''' </summary>
    Public Shared Function GetLocalIPAddress() As IPAddress
        Return GetLocalIPAddresses().FirstOrDefault
    End Function

    Public Shared Function GetLocalIPAddresses() As IEnumerable(Of IPAddress)
        ' Mono answers the machine's own host name, as written, with its network interfaces'
        ' addresses and passes over the hosts file. Host names ignore case, so asked in capitals
        ' the name is looked up like any other, and a hosts line can give each copy of the program
        ' on one machine its own address.
        Dim hostEntry As IPHostEntry = Dns.GetHostEntry(Dns.GetHostName().ToUpper)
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
