Imports System.Net.Sockets
Imports System.Threading
Imports Hawk.Client
Imports Hawk.CoreValues
Imports Hawk.Serialization.SerializationHelper
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test class runs in this collection; when the last has run, the main window closes, as
''' it does when the user ends the program.
''' </summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramRun)
End Class

Public Class ProgramRun
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        If MainWindow IsNot Nothing Then OnUi(Sub() MainWindow.Close())
    End Sub
End Class

''' <summary>
''' Starts the program once, as its start does, on a UI thread of its own, and lets the tests act
''' on that thread, talk to it like a colleague and answer its message boxes.
''' </summary>
Public Module Program
    Private ReadOnly StartLock As New Object
    Public MainWindow As Hawk.Mainfrm

    Public Sub Start()
        SyncLock StartLock
            If MainWindow IsNot Nothing Then Return
            Dim Loaded As New ManualResetEvent(False)
            Dim UiThread As New Thread(
                Sub()
                    MainWindow = Hawk.My.MyProject.Forms.Mainfrm
                    AddHandler MainWindow.Load, Sub() Loaded.Set()
                    Application.Run(MainWindow)
                End Sub)
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.IsBackground = True
            UiThread.Start()
            If Not Loaded.WaitOne(30000) Then Throw New TimeoutException("The main window did not load.")
        End SyncLock
    End Sub

    Public Function OnUi(Of T)(ByVal Action As Func(Of T)) As T
        Dim Result As T
        CoreValue.ThreadContext.Send(Sub(State) Result = Action(), Nothing)
        Return Result
    End Function

    Public Sub OnUi(ByVal Action As Action)
        CoreValue.ThreadContext.Send(Sub(State) Action(), Nothing)
    End Sub

    Public Function WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 30) As Boolean
        Dim Deadline As Date = Now.AddSeconds(Seconds)
        Do
            Try
                If Condition() Then Return True
            Catch ex As Exception
            End Try
            Thread.Sleep(50)
        Loop Until Now > Deadline
        Return False
    End Function

    ''' <summary>
    ''' Waits for a HawkMsgBox, answers it and returns its text, or Nothing when none shows.
    ''' </summary>
    Public Function AnswerMsgBox(Optional ByVal Answer As DialogResult = DialogResult.OK) As String
        Dim Box As Form = Nothing
        If Not WaitFor(Function()
                           Box = Application.OpenForms.OfType(Of Hawk.HawkBox.HawkMsgBox).FirstOrDefault(Function(Shown) Shown.Visible)
                           Return Box IsNot Nothing
                       End Function) Then Return Nothing
        Dim Text As String = Nothing
        Box.Invoke(Sub()
                       Text = Box.Controls.Find("HawkMsg", True)(0).Text
                       Box.DialogResult = Answer
                   End Sub)
        WaitFor(Function() Not Box.Visible)
        Return Text
    End Function

    ''' <summary>
    ''' A made-up colleague at a loopback address of its own.
    ''' </summary>
    Public Function Colleague(ByVal UserName As String, ByVal Address As String, Optional ByVal Status As UserStatus = UserStatus.Online) As UserInfo
        Dim Info As New UserInfo()
        Info.UserName = UserName
        Info.DisplayName = UserName & " Display"
        Info.MachineName = UserName & "-pc"
        Info.Status = Status
        Info.IPaddress = IPAddress.Parse(Address)
        Info.PresenceEndPoint = New IPEndPoint(Info.IPaddress, MyMachine.PresPort)
        Info.ChatEndPoint = New IPEndPoint(Info.IPaddress, MyMachine.ChatPort)
        Return Info
    End Function

    ''' <summary>
    ''' Sends a message the way the program's senders do, serialized, and returns the open socket.
    ''' </summary>
    Public Function SendAsColleague(ByVal Message As Object, ByVal EndPoint As IPEndPoint) As Socket
        Dim ClientSocket As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
        ClientSocket.Connect(EndPoint)
        ClientSocket.Send(Serialize(Message))
        Return ClientSocket
    End Function

    ''' <summary>
    ''' Whether the sender closes the socket within five seconds, with nothing more sent.
    ''' </summary>
    Public Function ClosedBySender(ByVal Received As Socket) As Boolean
        Received.ReceiveTimeout = 5000
        Return Received.Receive(New Byte(0) {}) = 0
    End Function

    ''' <summary>
    ''' The colleague's chat window, once the program has made it.
    ''' </summary>
    Public Function ChatWindow(ByVal Info As UserInfo) As Hawk.ChatWindowFrm
        Dim Window As Hawk.ChatWindowFrm = Nothing
        WaitFor(Function() Hawk.Core.UI.ContactList.BuddyChatWind.TryGetValue(Info.UserName & "@" & Info.MachineName.ToUpper, Window))
        Return Window
    End Function

    ''' <summary>
    ''' The texts of the messages in a chat window, oldest first.
    ''' </summary>
    Public Function ChatLines(ByVal Window As Hawk.ChatWindowFrm) As List(Of String)
        Return OnUi(Function() Window.ChatTextControl1.ChatTextPanel.Controls.Cast(Of Control).Select(Function(Line) Line.Controls.OfType(Of RichTextBox).First.Text.Replace(vbCr, "")).ToList)
    End Function

    Public Function Tile(ByVal UserName As String) As PictureBox
        Return OnUi(Function() CType(MainWindow.BuddyListControl1.BuddyListPanel.Controls(UserName), PictureBox))
    End Function
End Module
