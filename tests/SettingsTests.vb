Imports System.IO
Imports Hawk.Client
Imports Hawk.Settings
Imports Xunit

<Collection("Program")>
Public Class SettingsTests
    <Fact>
    Public Sub SettingsWindowKeepsChangesOnOkOnly()
        Start()
        Dim Before As String = ClientValues.MySelf.DisplayName
        Try
            EditName("Not Kept", Function(Window) Window.Cancel)
            Assert.Equal(Before, SettingsProvider.Current.Settings.PersonalSettings.DisplayName)
            Assert.Equal(Before, OnUi(Function() MainWindow.HawkUserName.Text))

            EditName("Renamed Tester", Function(Window) Window.OK)
            Assert.Equal("Renamed Tester", New SettingsProvider().Settings.PersonalSettings.DisplayName)
            Assert.Equal("Renamed Tester", OnUi(Function() MainWindow.HawkUserName.Text))
            Assert.Equal("Renamed Tester", ClientValues.MySelf.DisplayName)
            Assert.True(File.Exists(Path.Combine("Profile", ClientValues.MySelf.UserName & ".jpg")))
        Finally
            SettingsProvider.Current.Settings.PersonalSettings.DisplayName = Before
            ClientValues.MySelf.DisplayName = Before
            OnUi(Sub() MainWindow.HawkUserName.Text = Before)
            File.Delete(HawkSettings.SettingsFile)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the settings window, types a display name and leaves by the given button.
    ''' </summary>
    Private Sub EditName(ByVal Name As String, ByVal Button As Func(Of Hawk.SettingFrm, Button))
        OnUi(Sub()
                 Dim Window = Hawk.My.MyProject.Forms.SettingFrm
                 Window.Show()
                 Window.DisplayNametxt.Text = Name
                 Button(Window).PerformClick()
             End Sub)
    End Sub
End Class
