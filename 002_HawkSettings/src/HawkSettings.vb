Imports System.IO
Imports Hawk.CoreValues
Imports Hawk.Serialization.SerializationHelper

''' <summary>
''' The program's settings, kept in one file in the user's application-data folder.
''' </summary>
<Serializable()> _
Public Class HawkSettings
    Implements ISettings
    Public Property GeneralSettings As New GeneralSettings
    Public Property PersonalSettings As New PersonalSettings
    Public Property ChatSettings As New ChatSettings
    Public Property ConnectionSettings As New ConnectionSettings

    Public Shared ReadOnly Property SettingsFile As String
        Get
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Hawk", "Settings.dat")
        End Get
    End Property

    ''' <summary>
    ''' Takes the saved settings; with no file the defaults stay.
    ''' </summary>
    Public Sub LoadFrom() Implements ISettings.LoadFrom
        If Not File.Exists(SettingsFile) Then Exit Sub
        Dim Saved As HawkSettings = DeSerialize(File.ReadAllBytes(SettingsFile))
        GeneralSettings = Saved.GeneralSettings
        PersonalSettings = Saved.PersonalSettings
        ChatSettings = Saved.ChatSettings
        ConnectionSettings = Saved.ConnectionSettings
    End Sub

    Public Sub SaveTo() Implements ISettings.SaveTo
        Directory.CreateDirectory(Path.GetDirectoryName(SettingsFile))
        File.WriteAllBytes(SettingsFile, Serialize(Me))
    End Sub
End Class

<Serializable()> _
Public Class GeneralSettings
    Public Property RunOnStartUp As Boolean = True
    Public Property ShowAnimation As Boolean = True
    Public Property ShowPopups As Boolean = True
    Public Property AudioAlerts As Boolean = True
    Public Property EnableStatusLogging As Boolean = True
    Public Property DownloadsFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Downloads")
End Class

<Serializable()> _
Public Class PersonalSettings
    Public Property DisplayName As String = MyMachine.DisplayName
    Public Property DisplayImage As Image = New Client.UserInfo().DisplayImage
End Class

<Serializable()> _
Public Class ChatSettings
    Public Property EnableLogging As Boolean = True
    Public Property ShowPopups As Boolean = True
    Public Property AudioAlerts As Boolean = True
End Class

<Serializable()> _
Public Class ConnectionSettings
    Public Property PresencePort As Integer = MyMachine.PresPort
    Public Property ChatPort As Integer = MyMachine.ChatPort
    Public Property BindToIP As String = MyMachine.LocalIPAddress.ToString
End Class
