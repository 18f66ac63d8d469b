' Keeps ClientValues.Buddylist, the per-buddy chat windows in BuddyChatWind and the GUI in step as
' buddies log in, change status or go offline. Every key is UserName & "@" & the upper-cased
' MachineName. Each path updates the list first, then calls CheckChatWindow, then
' GUIContext.UpdateGUI with the matching Activity. Chat window work goes through
' CoreValue.ThreadContext.Send.
Imports Hawk.Client
Imports Hawk.CoreValues

Namespace Core.UI
Public Class ContactList

    ''' <summary>
    ''' Shared across the app and read by BuddyListControl.Buddy_Click; this class adds entries but
    ''' never removes them, so a window outlives its buddy's logout.
    ''' </summary>
    Public Shared BuddyChatWind As New Dictionary(Of String, ChatWindowFrm)
   
    Public Shared Sub UpdateBuddyList(ByVal BuddyInfo As IUserInfo, ByVal BuddyStatus As UserStatus)

        ' Any status other than Offline counts as a login.
        If BuddyStatus <> UserStatus.Offline Then
            LogIn(BuddyInfo)
        ElseIf BuddyStatus = UserStatus.Offline Then
            LogOut(BuddyInfo)
        End If

    End Sub

    Private Shared Sub LogIn(ByVal BuddyInfo As IUserInfo)

        Dim FullName As String = BuddyInfo.UserName & "@" & BuddyInfo.MachineName.ToUpper

        ' A first sighting adds the buddy, registers the peer and reports LogIn; a known buddy is
        ' overwritten and reported as Update.
        If Not ClientValues.Buddylist.ContainsKey(FullName) Then
            ClientValues.Buddylist.Add(FullName, BuddyInfo)

            CoreValue.UpdateConnectedPeers(BuddyInfo.MachineName, BuddyInfo.IPaddress)

            CheckChatWindow(BuddyInfo)
            GUIContext.UpdateGUI(BuddyInfo, Activity.LogIn)
        Else
            ClientValues.Buddylist(FullName) = BuddyInfo
            CheckChatWindow(BuddyInfo)
            GUIContext.UpdateGUI(BuddyInfo, Activity.Update)
        End If

    End Sub

    Private Shared Sub LogOut(ByVal BuddyInfo As IUserInfo)

        Dim FullName As String = BuddyInfo.UserName & "@" & BuddyInfo.MachineName.ToUpper

        ' Logout of a buddy not in the list does nothing.
        If ClientValues.Buddylist.ContainsKey(FullName) Then
            ClientValues.Buddylist.Remove(FullName)
            CoreValue.ConnectedPeers.Remove(BuddyInfo.MachineName.ToUpper)
            CoreValue.ThreadContext.Send(AddressOf UpdateChatWindowInfo, BuddyInfo)

            ' Status is forced to Offline before the window and GUI refresh, so both show the
            ' buddy as offline.
            BuddyInfo.Status = UserStatus.Offline
            CheckChatWindow(BuddyInfo)
            GUIContext.UpdateGUI(BuddyInfo, Activity.Logout)
        End If

    End Sub

    ''' <summary>
    ''' Same list handling as LogIn, but the GUI always gets StatusChanged, whether or not the buddy
    ''' is new.
    ''' </summary>
    Public Shared Sub BuddyStatusChange(ByVal BuddyInfo As IUserInfo)

        Dim FullName As String = BuddyInfo.UserName & "@" & BuddyInfo.MachineName.ToUpper

        If Not ClientValues.Buddylist.ContainsKey(FullName) Then
            ClientValues.Buddylist.Add(FullName, BuddyInfo)

            CoreValue.UpdateConnectedPeers(BuddyInfo.MachineName, BuddyInfo.IPaddress)

            CheckChatWindow(BuddyInfo)
            GUIContext.UpdateGUI(BuddyInfo, Activity.StatusChanged)
        Else
            ClientValues.Buddylist(FullName) = BuddyInfo
            CheckChatWindow(BuddyInfo)
            GUIContext.UpdateGUI(BuddyInfo, Activity.StatusChanged)
        End If

    End Sub

    Public Shared Sub CheckChatWindow(ByVal BuddyInfo As IUserInfo)

        Dim User As String = BuddyInfo.UserName
        Dim Machine As String = BuddyInfo.MachineName

        Dim BuddyChatInfo As String = User & "@" & Machine.ToUpper

        If Not BuddyChatWind.ContainsKey(BuddyChatInfo) Then
            ' The window is made on the UI thread, which every control must belong to.
            CoreValue.ThreadContext.Send(Sub(State) BuddyChatWind.Add(BuddyChatInfo, New ChatWindowFrm(User, Machine.ToUpper, BuddyInfo)), Nothing)
            ' Both sends run before returning, so the window is in the dictionary before
            ' UpdateChatWindowInfo looks it up.
            CoreValue.ThreadContext.Send(AddressOf UpdateChatWindowInfo, BuddyInfo)
        Else
            CoreValue.ThreadContext.Send(AddressOf UpdateChatWindowInfo, BuddyInfo)
        End If

    End Sub

    Private Shared Sub UpdateChatWindowInfo(ByVal BuddyInfo As IUserInfo)

        Dim User As String = BuddyInfo.UserName
        Dim Machine As String = BuddyInfo.MachineName

        Dim BuddyChatInfo As String = User & "@" & Machine.ToUpper

        ' The indexer throws if there is no window; any buddy that went through LogIn or
        ' BuddyStatusChange has one, because both call CheckChatWindow.
        Dim ChatWind As ChatWindowFrm = BuddyChatWind(BuddyChatInfo)

        CoreValue.ThreadContext.Send( _
        Sub()
            ChatWind.UpdateInfo(BuddyInfo)
        End Sub, BuddyInfo)

    End Sub

End Class
End Namespace
