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
            Dim dirEntry As New DirectoryServices.DirectoryEntry("WinNT://" & MachineName & "/" & UserName)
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
            Return Hawk.NetworkUtilities.NetworkUtility.GetLocalIPAddress()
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
    ''' <summary>
    '''Get PresenceProtocalIdentification
    ''' </summary>
    Public ReadOnly Property PresEndpoint() As IPEndPoint
        Get
            Return New IPEndPoint(LocalIPAddress, PresPort)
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
    ''' <summary>
    '''Get Chat Protocal Identification
    ''' </summary>
    Public ReadOnly Property ChatEndpoint() As IPEndPoint
        Get
            Return New IPEndPoint(LocalIPAddress, ChatPort)
        End Get
    End Property
End Class
End Namespace
