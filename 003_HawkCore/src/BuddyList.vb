' Turns user updates into the shared LogIn, LogOut and StatusChanged events, which every
' subscriber receives. A status other than Offline raises LogIn and Offline raises LogOut.
Imports Hawk.Client.ClientValues

Public Class BuddyList
    Public Shared Event LogIn(ByVal info As Hawk.Client.UserInfo)
    Public Shared Event LogOut(ByVal info As Hawk.Client.UserInfo)
    Public Shared Event StatusChanged(ByVal info As Hawk.Client.UserInfo)

    Public Shared Sub UpdateBuddyList(ByVal info As Client.UserInfo)
        If info.Status <> Hawk.Client.UserStatus.Offline Then
            BuddyLogIn(info.MachineName, info)
            Exit Sub
        End If
        ' Only Offline reaches this check, since every other status exits above.
        If info.Status = Hawk.Client.UserStatus.Offline Then
            BuddyLogOut(info.MachineName, info)
            Exit Sub
        End If
    End Sub

    Public Shared Sub BuddyLogIn(ByVal buddyhost As String, ByVal info As Hawk.Client.UserInfo)
        ' Handlers receive only info; buddyhost is not passed on.
        RaiseEvent LogIn(info)
    End Sub

    Public Shared Sub BuddyLogOut(ByVal buddyhost As String, ByVal info As Hawk.Client.UserInfo)
        RaiseEvent LogOut(info)
    End Sub

    Public Shared Sub BuddyStatusChanged(info As Hawk.Client.UserInfo)
        RaiseEvent StatusChanged(info)
    End Sub

    Public Shared Sub BuddyLogOut(ByVal buddyhost As String)
        Try
            For Each Item In Hawk.Client.ClientValues.Buddylist.Values
                Try
                    ' Upper-casing both sides makes the match case-insensitive, so "pc-1" finds
                    ' "PC-1".
                    If Item.MachineName.ToUpper = buddyhost.ToUpper Then
                        BuddyLogOut(Item.MachineName, Item)
                        ' The upper-cased host is used as the key to remove from ConnectedPeers.
                        Hawk.CoreValues.CoreValue.ConnectedPeers.Remove(buddyhost.ToUpper)
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

End Class
