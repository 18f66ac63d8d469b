Imports Hawk.Client
Imports Hawk.Core
Imports Hawk.CoreValues
Imports Hawk.Messages
Imports Hawk.Serialization.SerializationHelper
Imports Hawk.Settings
Imports Xunit

<Collection("Program")>
Public Class LibraryTests
    <Fact>
    Public Sub ReceivedInfoMessageSignsTheColleagueInOrOut()
        Dim Anna = Colleague("lib-anna", "127.0.0.5")
        Dim SignedIn As UserInfo = Nothing
        Dim SignedOut As UserInfo = Nothing
        Dim OnLogIn As BuddyList.LogInEventHandler = Sub(Info) SignedIn = Info
        Dim OnLogOut As BuddyList.LogOutEventHandler = Sub(Info) SignedOut = Info
        AddHandler BuddyList.LogIn, OnLogIn
        AddHandler BuddyList.LogOut, OnLogOut
        Try
            MessageClassification.RecievedMessageType(DeSerialize(Serialize(New UserInfoMessage(MyMachine.LocalIPAddress, Anna.IPaddress, Anna))))
            Assert.Equal("lib-anna Display", SignedIn.DisplayName)
            Assert.Null(SignedOut)

            Anna.Status = UserStatus.Offline
            MessageClassification.RecievedMessageType(DeSerialize(Serialize(New UserInfoMessage(MyMachine.LocalIPAddress, Anna.IPaddress, Anna))))
            Assert.Equal(UserStatus.Offline, SignedOut.Status)
        Finally
            RemoveHandler BuddyList.LogIn, OnLogIn
            RemoveHandler BuddyList.LogOut, OnLogOut
        End Try
    End Sub

    <Fact>
    Public Sub SavedSettingsComeBackInANewProvider()
        Dim Provider As New SettingsProvider
        Dim Updated As Boolean = False
        AddHandler Provider.SettingsUpdated, Sub() Updated = True
        With Provider.Settings
            .GeneralSettings.RunOnStartUp = False
            .GeneralSettings.ShowAnimation = False
            .GeneralSettings.DownloadsFolder = "/tmp/hawk-test-downloads"
            .PersonalSettings.DisplayName = "Tester"
            .PersonalSettings.DisplayImage = New Bitmap(96, 96)
            .ChatSettings.EnableLogging = False
            .ConnectionSettings.PresencePort = 7788
            .ConnectionSettings.ChatPort = 7798
        End With
        Provider.Save()
        Assert.True(Updated)

        Dim Reloaded As HawkSettings = New SettingsProvider().Settings
        Assert.False(Reloaded.GeneralSettings.RunOnStartUp)
        Assert.False(Reloaded.GeneralSettings.ShowAnimation)
        Assert.True(Reloaded.GeneralSettings.ShowPopups)
        Assert.Equal("/tmp/hawk-test-downloads", Reloaded.GeneralSettings.DownloadsFolder)
        Assert.Equal("Tester", Reloaded.PersonalSettings.DisplayName)
        Assert.Equal(96, Reloaded.PersonalSettings.DisplayImage.Width)
        Assert.False(Reloaded.ChatSettings.EnableLogging)
        Assert.Equal(7788, Reloaded.ConnectionSettings.PresencePort)
        Assert.Equal(7798, Reloaded.ConnectionSettings.ChatPort)
        Assert.Equal(MyMachine.LocalIPAddress.ToString, Reloaded.ConnectionSettings.BindToIP)
        IO.File.Delete(HawkSettings.SettingsFile)
    End Sub
End Class
