Imports System.Net.Sockets
Imports Hawk.Client
Imports Hawk.CoreValues
Imports Hawk.Messages
Imports Hawk.Messages.Transport
Imports Xunit

<Collection("Program")>
Public Class ChatTests
    <Fact>
    Public Sub ReceivedChatShowsInTheColleaguesWindow()
        Start()
        Dim Eve = Colleague("chat-eve", "127.0.0.9")
        SendAsColleague(New ChatMessage(MyMachine.LocalIPAddress, "hello there", Eve.IPaddress, Eve), MyMachine.ChatEndpoint).Close()
        Dim Window = ChatWindow(Eve)
        WaitFor(Function() ChatLines(Window).Count > 0)
        Assert.Equal({"chat-eve Display :" & vbLf & "hello there"}, ChatLines(Window))
        Assert.True(OnUi(Function() Window.Visible))

        ' A message wider than the window wraps, and its panel grows to show the last line too.
        Dim LongText As String = String.Join(" ", Enumerable.Repeat("many words", 40))
        SendAsColleague(New ChatMessage(MyMachine.LocalIPAddress, LongText, Eve.IPaddress, Eve), MyMachine.ChatEndpoint).Close()
        Assert.True(WaitFor(Function() ChatLines(Window).Count = 2))
        Assert.True(OnUi(Function()
                             Dim Line = Window.ChatTextControl1.ChatTextPanel.Controls(1).Controls.OfType(Of RichTextBox).First
                             Return Line.GetPositionFromCharIndex(Line.TextLength - 1).Y + Line.Font.Height <= Line.ClientSize.Height
                         End Function))
    End Sub

    <Fact>
    Public Sub ReceivedBuzzShowsARedBuzz()
        Start()
        Dim Fay = Colleague("chat-fay", "127.0.0.10")
        SendAsColleague(New BuzzMessage(MyMachine.LocalIPAddress, Fay.IPaddress, Fay, "Buzz"), MyMachine.ChatEndpoint).Close()
        Dim Window = ChatWindow(Fay)
        Assert.True(WaitFor(Function() ChatLines(Window).Contains("chat-fay Display :" & vbLf & "Buzz")))
        Dim Color = OnUi(Function()
                             Dim Line = Window.ChatTextControl1.ChatTextPanel.Controls(0).Controls.OfType(Of RichTextBox).First
                             Line.Select(Line.TextLength - 1, 1)
                             Return Line.SelectionColor
                         End Function)
        Assert.Equal(Drawing.Color.Red.ToArgb, Color.ToArgb)
    End Sub

    <Fact>
    Public Sub SentChatReachesTheColleagueAndShowsAsMe()
        Start()
        Dim Gus = Colleague("chat-gus", "127.0.0.11")
        Dim GusListener As New TcpListener(Gus.ChatEndPoint)
        GusListener.Start()
        Try
            SendAsColleague(New UserInfoMessage(MyMachine.LocalIPAddress, Gus.IPaddress, Gus), MyMachine.PresEndpoint).Close()
            Dim Window = ChatWindow(Gus)
            OnUi(Sub()
                     Window.ShowMe()
                     Window.ChatText.Text = "   "
                 End Sub)
            Assert.False(OnUi(Function() Window.ChatSendBtn.Enabled))
            OnUi(Sub()
                     Window.ChatText.Text = "hi gus"
                     Window.ChatSendBtn.PerformClick()
                 End Sub)
            Assert.True(WaitFor(Function() GusListener.Pending))
            Using Received = GusListener.AcceptSocket()
                Dim Msg As ChatMessage = MessageListener.ReadMessage(Received)
                Assert.Equal("hi gus", Msg.Message)
                Assert.Equal(ClientValues.MySelf.UserName, Msg.Info.UserName)
                Assert.True(ClosedBySender(Received))
            End Using
            Assert.Contains("ME :" & vbLf & "hi gus", ChatLines(Window))
            Assert.Equal("", OnUi(Function() Window.ChatText.Text))
        Finally
            GusListener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub SendingWhileEitherSideIsOfflineShowsABox()
        Start()
        Dim Hal = Colleague("chat-hal", "127.0.0.12")
        SendAsColleague(New UserInfoMessage(MyMachine.LocalIPAddress, Hal.IPaddress, Hal), MyMachine.PresEndpoint).Close()
        Dim Window = ChatWindow(Hal)
        OnUi(Sub() Window.ShowMe())
        ClientValues.MySelf.Status = UserStatus.Offline
        Try
            Click(Window)
            Assert.Equal("You are Offline to send Message turn to Online Mode", AnswerMsgBox())
        Finally
            ClientValues.MySelf.Status = UserStatus.Online
        End Try

        Hal.Status = UserStatus.Offline
        SendAsColleague(New UserUpdateMessage(MyMachine.LocalIPAddress, Hal.IPaddress, Hal), New IPEndPoint(MyMachine.LocalIPAddress, 7779)).Close()
        Assert.True(WaitFor(Function() Tile("chat-hal") Is Nothing))
        Click(Window)
        Assert.Equal("chat-hal Display is not Available try again later", AnswerMsgBox())
        Assert.Equal(0, ChatLines(Window).Count)
    End Sub

    ''' <summary>
    ''' Types a message and clicks Send without waiting, as a message box may stop the click.
    ''' </summary>
    Private Sub Click(ByVal Window As Hawk.ChatWindowFrm)
        CoreValue.ThreadContext.Post(Sub(State)
                                         Window.ChatText.Text = "are you there"
                                         Window.ChatSendBtn.PerformClick()
                                     End Sub, Nothing)
    End Sub
End Class
