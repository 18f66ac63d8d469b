Namespace NetworkUtilities
Public Class NetDiscovery
    Dim HawkMachine As New LocalMachine
    ''' <summary>
    ''' One list is reused and cleared by every sweep, so each call returns the same instance and
    ''' earlier results change with it.
    ''' </summary>
    Dim NetworkMachines As New List(Of String)
    ''' <summary>
    ''' Get all neighbooring machines on the current network
    ''' </summary>
    Public ReadOnly Property Neighbours() As List(Of String)
        Get
            ' Every read of the property runs a full network sweep.
            Return NetworkMachineList()
        End Get
    End Property
    ''' <summary>
    ''' Retrive All Machines in LAN
    ''' </summary>
    Public Function NetworkMachineList() As List(Of String)
        ' Domain Sweep (WinNT API)
        Dim oHost As New DirectoryServices.DirectoryEntry
        NetworkMachines.Clear()
        Try
            oHost.Path = "WinNT:"
            For Each oDomain As DirectoryServices.DirectoryEntry In oHost.Children
                ' Only Domain children are opened, and inside them only Computer entries are kept.
                If (oDomain.SchemaClassName = "Domain") Then
                    Dim oPCGroup As DirectoryServices.DirectoryEntry
                    oPCGroup = New DirectoryServices.DirectoryEntry
                    oPCGroup.Path = "WinNT://" & oDomain.Name

                    For Each oPC As DirectoryServices.DirectoryEntry In oPCGroup.Children
                        If (oPC.SchemaClassName = "Computer") Then
                            ' Case-insensitive match through ToUpper, so the local machine is left
                            ' out.
                            If Not (oPC.Name.ToUpper = HawkMachine.MachineName.ToUpper) Then
                                NetworkMachines.Add(oPC.Name)
                            End If
                        End If
                    Next
                End If
            Next

        Catch ex As Exception
            ' Any failure shows a box and returns whatever names were gathered before it.
            Hawk.HawkBox.MsgBox.HawkMsgBox("Error While Reading Networks Directories", HawkBox.HawkMsgType.Exclamation)
        End Try
        Return NetworkMachines
    End Function
End Class
End Namespace
