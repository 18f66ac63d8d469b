Imports System.Net.Sockets
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading
Imports Hawk.CoreValues

Namespace Services
''' <summary>
''' Shows a colleague's shared screen: listens on ScreenPresenceService.ScreenPort and shows the
''' pictures of each share in one plain window. Closing the window ends that share.
''' </summary>
Public Class ScreenViewer
    Inherits Form
    Private ReadOnly ScreenPicture As New PictureBox
    Private ReadOnly ShareClient As TcpClient

    Private Sub New(ByVal Client As TcpClient)
        ShareClient = Client
        Text = "Shared Screen"
        Size = New Size(800, 600)
        ScreenPicture.Dock = DockStyle.Fill
        Controls.Add(ScreenPicture)
    End Sub

    Public Shared Sub StartListening()
        Dim Listener As New TcpListener(MyMachine.LocalIPAddress, ScreenPresenceService.ScreenPort)
        Listener.Start()
        Dim ListenThread As New Thread(
            Sub()
                Do
                    Dim Client As TcpClient = Listener.AcceptTcpClient()
                    Dim ShowThread As New Thread(Sub() ShowScreens(Client))
                    ShowThread.IsBackground = True
                    ShowThread.Start()
                Loop
            End Sub)
        ListenThread.IsBackground = True
        ListenThread.Start()
    End Sub

    Private Shared Sub ShowScreens(ByVal Client As TcpClient)
        Dim Viewer As ScreenViewer = Nothing
        ThreadContext.Send(
            Sub()
                Viewer = New ScreenViewer(Client)
                Viewer.Show()
            End Sub, Nothing)
        Try
            Dim Formatter As New BinaryFormatter
            Do
                Dim Picture As Bitmap = Formatter.Deserialize(Client.GetStream)
                ThreadContext.Send(Sub() Viewer.ScreenPicture.Image = Picture, Nothing)
            Loop
        Catch ex As Exception
            ' The share ended, or the window was closed.
        End Try
        ThreadContext.Send(Sub() Viewer.Close(), Nothing)
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ShareClient.Close()
        MyBase.OnFormClosed(e)
    End Sub
End Class
End Namespace
