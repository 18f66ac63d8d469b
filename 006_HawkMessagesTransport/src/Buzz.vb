' Shakes a chat window as a buzz alert, optionally playing a sound first, by jumping its location
' through fixed offsets and then restoring it.
Imports System.Drawing
Imports System.Windows.Forms
Imports Hawk.Client.ClientValues
Imports Hawk.HawkBox
Public Class Buzz

    Public Shared Sub BuzzMessage(ByVal ChatWind As Form)

        Dim FirstLocation As Point = ChatWind.Location

        Dim SecondLocation As Point = ChatWind.Location

        If Hawk.Settings.SettingsProvider.Current.Settings.ChatSettings.AudioAlerts Then My.Computer.Audio.Play(My.Resources.Buzz, AudioPlayMode.Background)

        ' Six rounds of five moves each; from (x, y) a round visits (x+10, y), (x-10, y), (x-10,
        ' y-10), (x-10, y+10), then (x, y), because X keeps its last offset while Y changes.
        For i As Integer = 0 To 5

            For Counter As Integer = 0 To 4

                Select Case Counter
                    Case 0
                        SecondLocation.X = FirstLocation.X + 10

                    Case 1
                        SecondLocation.X = FirstLocation.X - 10

                    Case 2
                        SecondLocation.Y = FirstLocation.Y - 10

                    Case 3
                        SecondLocation.Y = FirstLocation.Y + 10

                    Case 4
                        SecondLocation = FirstLocation
                End Select


                ChatWind.Location = SecondLocation

                ' Refresh forces a repaint between moves so that each jump is visible.
                ChatWind.Refresh()

            Next
        Next


        ChatWind.Location = FirstLocation

        ChatWind.Refresh()
    End Sub


End Class
