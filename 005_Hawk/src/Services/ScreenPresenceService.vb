Imports System.Net.Sockets
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading

Namespace Services
''' <summary>
''' Shares this screen with a colleague: sends a picture of the primary screen a few times a
''' second to the colleague's ScreenPort until told to stop, or until the colleague stops
''' watching, and then raises StopShreService.
''' </summary>
Public Class ScreenPresenceService
    Public Const ScreenPort As Integer = 7759
    Public Event StopShreService()
    Private Sharing As Boolean

    Public Sub StartScreenPresenceService(ByVal IP As IPAddress)
        Sharing = True
        Dim ShareThread As New Thread(Sub() SendScreens(IP))
        ShareThread.IsBackground = True
        ShareThread.Start()
    End Sub

    Public Sub StopScreenPresenceService()
        Sharing = False
    End Sub

    Private Sub SendScreens(ByVal IP As IPAddress)
        Try
            Using ShareClient As New TcpClient
                ShareClient.Connect(IP, ScreenPort)
                Dim Formatter As New BinaryFormatter
                Dim Bounds As Rectangle = Screen.PrimaryScreen.Bounds
                Do While Sharing
                    Using Picture As New Bitmap(Bounds.Width, Bounds.Height)
                        Using ScreenGraphics As Graphics = Graphics.FromImage(Picture)
                            ScreenGraphics.CopyFromScreen(Bounds.Location, Point.Empty, Bounds.Size)
                        End Using
                        Formatter.Serialize(ShareClient.GetStream, Picture)
                    End Using
                    Thread.Sleep(300)
                Loop
            End Using
        Catch ex As Exception
            ' The colleague stopped watching.
        End Try
        Sharing = False
        RaiseEvent StopShreService()
    End Sub
End Class
End Namespace
