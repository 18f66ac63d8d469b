''' <summary>
''' Shown while this screen is shared from a chat window; its button stops the sharing.
''' </summary>
Public Class ScrnShreStop
    Private ChatWindow As ChatWindowFrm

    Public Sub New(ByVal ChatWind As ChatWindowFrm)
        InitializeComponent()
        ChatWindow = ChatWind
    End Sub

    Private Sub StopBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopBtn.Click
        ChatWindow.StopScrennSharing()
    End Sub
End Class
