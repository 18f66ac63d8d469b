Imports Hawk.CoreValues
Imports Hawk.Services
Imports Xunit

<Collection("Program")>
Public Class ScreenSharingTests
    <Fact>
    Public Sub SharedScreenArrivesAndStoppingEndsTheShare()
        Start()
        Dim Stopped As Boolean = False
        Dim Share As New ScreenPresenceService
        AddHandler Share.StopShreService, Sub() Stopped = True
        Share.StartScreenPresenceService(MyMachine.LocalIPAddress)

        Dim Viewer = SharedViewer()
        Assert.True(WaitFor(Function() OnUi(Function() Viewer.Controls.OfType(Of PictureBox).First.Image IsNot Nothing)))
        Assert.Equal(Screen.PrimaryScreen.Bounds.Size, OnUi(Function() Viewer.Controls.OfType(Of PictureBox).First.Image.Size))

        Share.StopScreenPresenceService()
        Assert.True(WaitFor(Function() Stopped))
        Assert.True(WaitFor(Function() OnUi(Function() Viewer.IsDisposed)))
    End Sub

    <Fact>
    Public Sub ClosingTheViewerStopsTheShare()
        Start()
        Dim Stopped As Boolean = False
        Dim Share As New ScreenPresenceService
        AddHandler Share.StopShreService, Sub() Stopped = True
        Share.StartScreenPresenceService(MyMachine.LocalIPAddress)
        Dim Viewer = SharedViewer()
        OnUi(Sub() Viewer.Close())
        Assert.True(WaitFor(Function() Stopped))
    End Sub

    ''' <summary>
    ''' The window the program's screen listener opened for the share.
    ''' </summary>
    Private Function SharedViewer() As ScreenViewer
        Dim Viewer As ScreenViewer = Nothing
        Assert.True(WaitFor(Function()
                                Viewer = OnUi(Function() Application.OpenForms.OfType(Of ScreenViewer).FirstOrDefault)
                                Return Viewer IsNot Nothing
                            End Function))
        Return Viewer
    End Function
End Class
