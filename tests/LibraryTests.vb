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
            .GeneralSettings.ShowPopups = False
            .GeneralSettings.AudioAlerts = False
            .GeneralSettings.EnableStatusLogging = False
            .GeneralSettings.DownloadsFolder = "/tmp/hawk-test-downloads"
            .PersonalSettings.DisplayName = "Tester"
            .PersonalSettings.DisplayImage = New Bitmap(96, 96)
            .ChatSettings.EnableLogging = False
            .ChatSettings.ShowPopups = False
            .ChatSettings.AudioAlerts = False
            .ConnectionSettings.PresencePort = 7788
            .ConnectionSettings.ChatPort = 7798
            .ConnectionSettings.BindToIP = "127.0.0.99"
        End With
        Provider.Save()
        Assert.True(Updated)

        Dim Reloaded As HawkSettings = New SettingsProvider().Settings
        IO.File.Delete(HawkSettings.SettingsFile)
        With Reloaded
            Assert.False(.GeneralSettings.RunOnStartUp Or .GeneralSettings.ShowAnimation Or .GeneralSettings.ShowPopups Or .GeneralSettings.AudioAlerts Or .GeneralSettings.EnableStatusLogging)
            Assert.Equal("/tmp/hawk-test-downloads", .GeneralSettings.DownloadsFolder)
            Assert.Equal("Tester", .PersonalSettings.DisplayName)
            Assert.Equal(96, .PersonalSettings.DisplayImage.Width)
            Assert.False(.ChatSettings.EnableLogging Or .ChatSettings.ShowPopups Or .ChatSettings.AudioAlerts)
            Assert.Equal(7788, .ConnectionSettings.PresencePort)
            Assert.Equal(7798, .ConnectionSettings.ChatPort)
            Assert.Equal("127.0.0.99", .ConnectionSettings.BindToIP)
        End With
        ' With no file, the defaults.
        With New SettingsProvider().Settings
            Assert.True(.GeneralSettings.ShowPopups)
            Assert.Equal(MyMachine.PresPort, .ConnectionSettings.PresencePort)
            Assert.Equal(MyMachine.DisplayName, .PersonalSettings.DisplayName)
        End With
    End Sub
End Class
