Imports System.Net.Sockets
Imports System.Threading
Imports Hawk.Client
Imports Hawk.Core.UI
Imports Hawk.CoreValues
Imports Hawk.Messages
Imports Hawk.Messages.Transport
Imports Hawk.Serialization.SerializationHelper
Imports Xunit

<Collection("Program")>
Public Class PresenceTests
    <Fact>
    Public Sub ColleagueSignsInChangesStatusAndSignsOut()
        Start()
        Dim Ben = Colleague("presence-ben", "127.0.0.6")
        Dim Reply As UserInfoMessage
        Using Connection = SendAsColleague(New UserInfoMessage(MyMachine.LocalIPAddress, Ben.IPaddress, Ben), MyMachine.PresEndpoint)
            Reply = MessageListener.ReadMessage(Connection)
        End Using
        Assert.Equal(ClientValues.MySelf.UserName, Reply.Info.UserName)
        Assert.Equal(MyMachine.LocalIPAddress, Reply.Sender)
        Assert.True(WaitFor(Function() Tile("presence-ben") IsNot Nothing))
        Assert.Equal(CoreValue.ConnectedPeers("PRESENCE-BEN-PC"), Ben.IPaddress)

        Ben.Status = UserStatus.Busy
        SendAsColleague(New UserUpdateMessage(MyMachine.LocalIPAddress, Ben.IPaddress, Ben), New IPEndPoint(MyMachine.LocalIPAddress, 7779)).Close()
        Assert.True(WaitFor(Function() CType(Tile("presence-ben").Tag, UserInfo).Status = UserStatus.Busy))
        Assert.Contains("Busy", OnUi(Function() ContactList.BuddyChatWind("presence-ben@PRESENCE-BEN-PC").Text))

        Ben.Status = UserStatus.Offline
        SendAsColleague(New UserUpdateMessage(MyMachine.LocalIPAddress, Ben.IPaddress, Ben), New IPEndPoint(MyMachine.LocalIPAddress, 7779)).Close()
        Assert.True(WaitFor(Function() Tile("presence-ben") Is Nothing))
    End Sub

    <Fact>
    Public Sub ChosenStatusGoesToTheColleagues()
        Start()
        Dim Dee = Colleague("status-dee", "127.0.0.8")
        Dim StatusListener As New TcpListener(Dee.IPaddress, 7779)
        StatusListener.Start()
        Try
            SendAsColleague(New UserInfoMessage(MyMachine.LocalIPAddress, Dee.IPaddress, Dee), MyMachine.PresEndpoint).Close()
            Assert.True(WaitFor(Function() Tile("status-dee") IsNot Nothing))
            OnUi(Sub()
                     MainWindow.StatusCmbo.SelectedItem = UserStatus.Busy
                     GetType(Hawk.Mainfrm).GetMethod("StatusCmbo_SelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainWindow, {MainWindow.StatusCmbo, EventArgs.Empty})
                 End Sub)
            Assert.True(WaitFor(Function() StatusListener.Pending))
            Using Update = StatusListener.AcceptSocket()
                Dim Msg As UserUpdateMessage = MessageListener.ReadMessage(Update)
                Assert.Equal(UserStatus.Busy, Msg.Info.Status)
                Assert.Equal(ClientValues.MySelf.UserName, Msg.Info.UserName)
            End Using
        Finally
            ClientValues.MySelf.Status = UserStatus.Online
            StatusListener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ListenerReadsAMessageThatArrivesInPieces()
        Dim Listener As New TcpListener(IPAddress.Loopback, 0)
        Listener.Start()
        Dim Bytes = Serialize(New ChatMessage(IPAddress.Parse("127.0.0.1"), "in pieces", IPAddress.Parse("127.0.0.1"), Colleague("pieces-cy", "127.0.0.7")))
        Using Sender As New TcpClient
            Sender.Connect(CType(Listener.LocalEndpoint, IPEndPoint))
            Using Received = Listener.AcceptSocket()
                Dim Writer As New Thread(
                    Sub()
                        Sender.GetStream.Write(Bytes, 0, 100)
                        Thread.Sleep(300)
                        Sender.GetStream.Write(Bytes, 100, Bytes.Length - 100)
                    End Sub)
                Writer.Start()
                Dim Msg As ChatMessage = MessageListener.ReadMessage(Received)
                Assert.Equal("in pieces", Msg.Message)
                Assert.Equal("pieces-cy", Msg.Info.UserName)
            End Using
        End Using
        ' A sender that stops halfway gives an error, not a message.
        Using Cut As New TcpClient
            Cut.Connect(CType(Listener.LocalEndpoint, IPEndPoint))
            Using Received = Listener.AcceptSocket()
                Cut.GetStream.Write(Bytes, 0, 100)
                Cut.Close()
                Assert.Throws(Of IO.EndOfStreamException)(Function() MessageListener.ReadMessage(Received))
            End Using
        End Using
        Listener.Stop()
    End Sub
End Class
