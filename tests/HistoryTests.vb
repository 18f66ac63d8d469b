Imports Hawk.Client
Imports Hawk.CoreValues
Imports Hawk.History
Imports Hawk.Messages
Imports Hawk.Settings
Imports Xunit

<Collection("Program")>
Public Class HistoryTests
    <Fact>
    Public Sub LoggedLinesStayInTheHistoryFile()
        Dim Stamp As Date = Date.Now
        Call New DataRepository().LogHistory("session-1", "Ann", "Bob", "kept line", Stamp)
        Dim Row = New DataRepository().ConversationDataSet.Select("Message = 'kept line'").Single
        Assert.Equal("Ann", Row("From"))
        Assert.Equal("Bob", Row("To"))
        Assert.Equal(Stamp, CDate(Row("Time")))
    End Sub

    <Fact>
    Public Sub HistoryWindowListsChatsAndStatusChanges()
        Start()
        Dim Kim = Colleague("hist-kim", "127.0.0.15")
        SendAsColleague(New UserInfoMessage(MyMachine.LocalIPAddress, Kim.IPaddress, Kim), MyMachine.PresEndpoint).Close()
        Assert.True(WaitFor(Function() Tile("hist-kim") IsNot Nothing))
        SendAsColleague(New ChatMessage(MyMachine.LocalIPAddress, "logged line", Kim.IPaddress, Kim), MyMachine.ChatEndpoint).Close()
        Assert.True(WaitFor(Function() ChatLines(ChatWindow(Kim)).Count = 1))

        Dim History = OnUi(Function() Hawk.My.MyProject.Forms.Historyfrm)
        OnUi(Sub()
                 History.Show()
                 ClickTab(History, "ChatHistTab_Click")
             End Sub)
        Assert.True(OnUi(Function() History.DataGridView2.Visible))
        Assert.Contains(OnUi(Function() Cells(History.DataGridView2)), Function(Row) Row.EndsWith("|hist-kim Display|" & ClientValues.MySelf.DisplayName & "|logged line"))
        OnUi(Sub() ClickTab(History, "StatusTab_Click"))
        Assert.Contains("hist-kim Display|hist-kim-pc|Online", OnUi(Function() Cells(History.DataGridView1)))

        ' Pressing the title, or the form, and moving without the pointer moving leaves the window
        ' where it is.
        Dim Before As Point = OnUi(Function() History.Location)
        For Each Part As Control In {History.HawkTitle, History}
            OnUi(Sub()
                     For Each Handler In {"OnMouseDown", "OnMouseMove"}
                         GetType(Control).GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Part, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                     Next
                 End Sub)
            Assert.Equal(Before, OnUi(Function() History.Location))
        Next
        OnUi(Sub() History.Hide())
    End Sub

    <Fact>
    Public Sub StatusChangesAreLoggedOnlyWhenTheSettingSaysSo()
        Start()
        Dim Lee = Colleague("hist-lee", "127.0.0.16")
        Dim Logged = Function(Status As String) New DataRepository().StatusDataSet.Select("DisplayName = 'hist-lee Display' AND Status = '" & Status & "'").Length
        SendAsColleague(New UserInfoMessage(MyMachine.LocalIPAddress, Lee.IPaddress, Lee), MyMachine.PresEndpoint).Close()
        Assert.True(WaitFor(Function() Logged("Online") = 1))

        SettingsProvider.Current.Settings.GeneralSettings.EnableStatusLogging = False
        Try
            Lee.Status = UserStatus.Away
            SendAsColleague(New UserUpdateMessage(MyMachine.LocalIPAddress, Lee.IPaddress, Lee), New IPEndPoint(MyMachine.LocalIPAddress, 7779)).Close()
            Assert.True(WaitFor(Function() CType(Tile("hist-lee").Tag, UserInfo).Status = UserStatus.Away))
            Assert.Equal(0, Logged("Away"))
        Finally
            SettingsProvider.Current.Settings.GeneralSettings.EnableStatusLogging = True
        End Try
    End Sub

    Private Sub ClickTab(ByVal History As Hawk.Historyfrm, ByVal Handler As String)
        GetType(Hawk.Historyfrm).GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(History, {History, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Each row of a grid as its cells joined with "|", the time left out.
    ''' </summary>
    Private Function Cells(ByVal Grid As DataGridView) As List(Of String)
        Return Grid.Rows.Cast(Of DataGridViewRow).Select(Function(Row) String.Join("|", Row.Cells.Cast(Of DataGridViewCell).Where(Function(Cell) Not TypeOf Cell.Value Is Date).Select(Function(Cell) Cell.Value.ToString))).ToList
    End Function
End Class
