Imports System.Threading
Imports Hawk.NetworkUtilities

Namespace CoreValues
''' <summary>
''' Values shared by every part of the running program.
''' </summary>
Public Module CoreValue
    Public MyMachine As New LocalMachine
    ''' <summary>
    ''' Colleagues' addresses, keyed by the upper-cased machine name.
    ''' </summary>
    Public ConnectedPeers As New Dictionary(Of String, IPAddress)
    ''' <summary>
    ''' The UI thread's context, set by the program's start.
    ''' </summary>
    Public ThreadContext As SynchronizationContext
    ''' <summary>
    ''' New for each run.
    ''' </summary>
    Public SessionID As Guid = Guid.NewGuid()

    Public Sub UpdateConnectedPeers(ByVal machineName As String, ByVal ip As IPAddress)
        ConnectedPeers(machineName.ToUpper) = ip
    End Sub
End Module
End Namespace
