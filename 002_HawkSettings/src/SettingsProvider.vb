' A shared provider loads HawkSettings on construction and raises SettingsUpdated after every
' Save.
Imports Hawk

Public Class SettingsProvider
    Public Shared Property Current As New SettingsProvider

    Public Event SettingsUpdated As EventHandler
    Public Sub New()
        Load()
    End Sub

    Public Property Settings As HawkSettings
    Public Sub Load()
        ' Keeps an existing instance, so repeated Load calls reuse the same object rather than
        ' replacing it.
        If Settings Is Nothing Then Settings = New HawkSettings
        Settings.LoadFrom()
    End Sub

    Public Sub Save()
        Settings.SaveTo()
        RaiseEvent SettingsUpdated(Me, EventArgs.Empty)
    End Sub
End Class
