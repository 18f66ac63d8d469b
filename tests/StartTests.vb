Imports Hawk.Client
Imports Xunit

<Collection("Program")>
Public Class StartTests
    <Fact>
    Public Sub MainWindowComesUpWithTheOwnNameAndTheStatusChooser()
        Start()
        Assert.Equal(ClientValues.MySelf.DisplayName, OnUi(Function() MainWindow.HawkUserName.Text))
        Assert.Equal(Hawk.Settings.SettingsProvider.Current.Settings.PersonalSettings.DisplayName, ClientValues.MySelf.DisplayName)
        Assert.Equal(6, OnUi(Function() MainWindow.StatusCmbo.Items.Count))
        Assert.True(OnUi(Function() MainWindow.Visible))
    End Sub
End Class
