Imports System.Net
Namespace NetworkUtilities
Public Class LocalMachine
    Dim PPort As Integer = 7789
    Dim CPort As Integer = 7799
    ''' <summary>
    '''Get FullName
    ''' </summary>
    Public ReadOnly Property DisplayName() As String
        Get
            Dim dirEntry As New DirectoryServices.DirectoryEntry("WinNT://" & MachineName.ToString & "/" & UserName)
            Dim fullName As String = dirEntry.Properties("FullName").Value.ToString
            If fullName = "" Then
                Return UserName
            Else
                Return fullName
            End If
        End Get
    End Property
    ''' <summary>
    '''Get UserName
    ''' </summary>
    Public ReadOnly Property UserName() As String
        Get
            Return System.Environment.UserName
        End Get
    End Property
    ''' <summary>
    '''Get Machine Name
    ''' </summary>
    Public ReadOnly Property MachineName() As String
        Get
            Return System.Net.Dns.GetHostName
        End Get
    End Property
    ''' <summary>
    '''Get LocalIP Address
    ''' </summary>
    Public ReadOnly Property LocalIPAddress() As IPAddress
        Get
            Dim localIP As IPAddress = Hawk.NetworkUtilities.NetworkUtility.GetLocalIPAddress()
            Return localIP
        End Get
    End Property
    ''' <summary>
    '''Get Or Set PresenceProtocal Port
    ''' </summary>
    Public Property PresPort() As Integer
        Get
            Return PPort
        End Get
        Set(ByVal value As Integer)
            PPort = value
        End Set
    End Property
    Private PresEP As IPEndPoint
    ''' <summary>
    '''Get PresenceProtocalIdentification
    ''' </summary>
    Public ReadOnly Property PresEndpoint() As IPEndPoint
        Get
            PresEP = New IPEndPoint(LocalIPAddress, PresPort)
            Return PresEP
        End Get
    End Property
    ''' <summary>
    '''Get Or Set ChatProtocal Port
    ''' </summary>
    Public Property ChatPort() As Integer
        Get
            Return CPort
        End Get
        Set(ByVal value As Integer)
            CPort = value
        End Set
    End Property
    Private ChatEP As IPEndPoint
    ''' <summary>
    '''Get Chat Protocal Identification
    ''' </summary>
    Public ReadOnly Property ChatEndpoint() As IPEndPoint
        Get
            ChatEP = New IPEndPoint(LocalIPAddress, ChatPort)
            Return ChatEP
        End Get
    End Property
End Class
End Namespace
