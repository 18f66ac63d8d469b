Imports System.Net.Sockets
Imports System.Threading
Imports Hawk.Client
Imports Hawk.Core
Imports Hawk.Core.UI
Imports Hawk.CoreValues
Imports Hawk.Messages
Imports Hawk.Messages.Transport
Imports Hawk.NetworkUtilities
Imports Hawk.Services
Imports Hawk.Settings

''' <summary>
''' The main window and the program's start: it applies the saved settings, starts the listeners
''' and signs in to the colleagues on the LAN. Closing it signs out and ends the program.
''' </summary>
Public Class Mainfrm
    Private StatusUpdate As UpdateStatus

    Private Sub Mainfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CoreValue.ThreadContext = SynchronizationContext.Current
        ' The ports go to MyMachine before ClientValues builds MySelf from it.
        Dim Saved As HawkSettings = SettingsProvider.Current.Settings
        MyMachine.PresPort = Saved.ConnectionSettings.PresencePort
        MyMachine.ChatPort = Saved.ConnectionSettings.ChatPort
        ClientValues.MySelf.DisplayName = Saved.PersonalSettings.DisplayName
        ClientValues.MySelf.DisplayImage = Saved.PersonalSettings.DisplayImage
        HawkUserName.Text = ClientValues.MySelf.DisplayName
        StatusUpdate = New UpdateStatus
        StatusCmbo.DataSource = [Enum].GetValues(GetType(UserStatus))

        AddHandler BuddyList.LogIn, AddressOf BuddySignedInOrOut
        AddHandler BuddyList.LogOut, AddressOf BuddySignedInOrOut
        AddHandler BuddyList.StatusChanged, AddressOf ContactList.BuddyStatusChange
        AddHandler RecieveChatMessages.ChatMessageRecieved, AddressOf GUIContext.UpdateChatWindowGUI
        AddHandler RecieveChatMessages.BuzzMessageRecieved, AddressOf GUIContext.UpdateChatWindowGUI
        AddHandler RecieveChatMessages.FileInviteRecieved, AddressOf GUIContext.FileTransferMessages
        AddHandler RecieveChatMessages.FileInviteRplyRecieved, AddressOf GUIContext.FileTransferMessages
        AddHandler RecieveChatMessages.FileTransferCancel, AddressOf GUIContext.FileTransferMessages

        Call New MessageListener(MyMachine.PresEndpoint, True).Start()
        Call New MessageListener(MyMachine.ChatEndpoint).Start()
        ' UpdateStatus sends status changes to this port.
        Call New MessageListener(New IPEndPoint(MyMachine.LocalIPAddress, 7779)).Start()
        ScreenViewer.StartListening()

        Dim SignInThread As New Thread(AddressOf SignIn)
        SignInThread.IsBackground = True
        SignInThread.Start()
    End Sub

    Private Sub BuddySignedInOrOut(ByVal Info As UserInfo)
        ContactList.UpdateBuddyList(Info, Info.Status)
    End Sub

    ''' <summary>
    ''' Sends the own info to each neighbour's presence port and takes its answer. A neighbour
    ''' that does not answer is skipped.
    ''' </summary>
    Private Sub SignIn()
        Dim Discovery As New NetDiscovery
        For Each Neighbour As String In Discovery.Neighbours
            Try
                Dim NeighbourIP As IPAddress = Dns.GetHostAddresses(Neighbour).First(Function(Address) Address.AddressFamily = AddressFamily.InterNetwork)
                If Not NeighbourIP.Equals(MyMachine.LocalIPAddress) Then
                    Using ClientSocket As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
                        ClientSocket.Connect(NeighbourIP, MyMachine.PresPort)
                        Dim GiveInfo As New GiveUserInfoMessage
                        GiveInfo.GiveUserinfo(ClientSocket, NeighbourIP)
                        MessageClassification.RecievedMessageType(MessageListener.ReadMessage(ClientSocket))
                    End Using
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub StatusCmbo_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusCmbo.SelectionChangeCommitted
        StatusUpdate.UpdateMystatus(StatusCmbo.SelectedItem)
    End Sub

    Private Sub SettingsBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsBtn.Click
        SettingFrm.Show()
    End Sub

    Private Sub HistoryBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HistoryBtn.Click
        Historyfrm.Show()
    End Sub

    Private Sub Mainfrm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        StatusUpdate.UpdateMystatus(UserStatus.Offline)
        ' Mono's NotifyIcon does not join the form's components, so it is not disposed with them.
        HawkNotifyIcon.Dispose()
    End Sub
End Class
