Imports System.IO
Imports System.Net.Sockets
Imports Hawk.Client
Imports Hawk.Client.FileTransfer
Imports Hawk.CoreValues
Imports Hawk.FileTransfer
Imports Hawk.Messages
Imports Hawk.Messages.Transport
Imports Hawk.Settings
Imports Xunit

<Collection("Program")>
Public Class FileTransferTests
    <Fact>
    Public Sub AcceptedFileArrivesWholeInTheDownloadsFolder()
        Start()
        Dim Ivy = Colleague("file-ivy", "127.0.0.13")
        Dim IvyChat As New TcpListener(Ivy.ChatEndPoint)
        IvyChat.Start()
        Try
            Dim Source = Path.Combine(Path.GetTempPath, "transfer-test.bin")
            Dim Bytes(5000) As Byte
            Call New Random(7).NextBytes(Bytes)
            File.WriteAllBytes(Source, Bytes)
            ' A longer file of the same name from before is replaced, not overwritten in part.
            Dim Received = Path.Combine(SettingsProvider.Current.Settings.GeneralSettings.DownloadsFolder, "transfer-test.bin")
            Directory.CreateDirectory(Path.GetDirectoryName(Received))
            File.WriteAllBytes(Received, New Byte(9999) {})
            Dim Finfo As New Hawk.Client.FileTransfer.FileInfo(Source, "transfer-test.bin", FileSizeMethod.GetFileSize(Bytes.Length), Bytes.Length, 5)

            SendAsColleague(New FileInviteMessage(MyMachine.LocalIPAddress, Ivy.IPaddress, Ivy, Finfo), MyMachine.ChatEndpoint).Close()
            Assert.True(WaitFor(Function() OnUi(Function() Application.OpenForms.OfType(Of Hawk.HawkBox.HawkMsgBox).Any(Function(Box) Box.Visible AndAlso Not Box.InvokeRequired))))
            Assert.Contains("file-ivy Display Sending.... transfer-test.bin", AnswerMsgBox(DialogResult.Yes))
            Assert.True(WaitFor(Function() IvyChat.Pending))
            Using Reply = IvyChat.AcceptSocket()
                Dim Msg As FileInviteRplyMessage = MessageListener.ReadMessage(Reply)
                Assert.True(Msg.FAction)
                Assert.Equal(CoreValue.SessionID, Msg.SessionID)
                Assert.True(ClosedBySender(Reply))
            End Using

            ' The colleague's side: the program's own sending window, aimed at this machine.
            Dim Sender As Hawk.FileTransferfrm = Nothing
            OnUi(Sub()
                     Sender = New Hawk.FileTransferfrm("transfer-test.bin", Finfo, ClientValues.MySelf, FileTransferType.FileSend)
                     Sender.Show()
                     Sender.SendFileThread(ClientValues.MySelf)
                 End Sub)
            Dim Boxes = {AnswerMsgBox(), AnswerMsgBox()}
            Assert.Contains("File Successfully Sent...", Boxes)
            Assert.Contains("File  Succesfully Received...", Boxes)
            Assert.Equal(Bytes, File.ReadAllBytes(Received))
            Assert.True(WaitFor(Function() Not FileTransferHandler.FileTransferWindow.ContainsKey("transfer-test.bin")))
        Finally
            IvyChat.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub DeclinedInviteClosesTheWaitingWindow()
        Start()
        Dim Jay = Colleague("file-jay", "127.0.0.14")
        Dim JayChat As New TcpListener(Jay.ChatEndPoint)
        JayChat.Start()
        Try
            Dim Source = Path.Combine(Path.GetTempPath, "declined.txt")
            File.WriteAllBytes(Source, New Byte(1024) {})
            OnUi(Sub() Call New FileInviteData(Source, "declined.txt").SendFileInviteData(Jay.IPaddress, Jay))
            Dim Waiting = FileTransferHandler.FileTransferWindow("declined.txt")
            Assert.True(OnUi(Function() Waiting.Visible))

            Assert.True(WaitFor(Function() JayChat.Pending))
            Dim Invite As FileInviteMessage
            Using Received = JayChat.AcceptSocket()
                Invite = MessageListener.ReadMessage(Received)
                Assert.True(ClosedBySender(Received))
            End Using
            ' 1025 bytes go in two packets of up to 1024.
            Assert.Equal(1025, Invite.FileInfo.FileSizeBytes)
            Assert.Equal(2, Invite.FileInfo.NoOfPackets)
            Assert.Equal("1.00 KB", Invite.FileInfo.FileSize)

            SendAsColleague(New FileInviteRplyMessage(MyMachine.LocalIPAddress, Jay.IPaddress, Jay, Invite.FileInfo, False, Invite.SessionID), MyMachine.ChatEndpoint).Close()
            Assert.True(WaitFor(Function() Not FileTransferHandler.FileTransferWindow.ContainsKey("declined.txt")))
            Assert.True(WaitFor(Function() OnUi(Function() Not Waiting.Visible)))
        Finally
            JayChat.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub FileSizeTextChangesUnitAtEachPowerOf1024()
        Assert.Equal("1023 Bytes", FileSizeMethod.GetFileSize(1023))
        Assert.Equal("1.00 KB", FileSizeMethod.GetFileSize(1024))
        Assert.Equal("1024.00 KB", FileSizeMethod.GetFileSize(1024 * 1024 - 1))
        Assert.Equal("1.00 MB", FileSizeMethod.GetFileSize(1024 * 1024))
        Assert.Equal("3.50 MB", FileSizeMethod.GetFileSize(3670016))
        Assert.Equal("1.00 GB", FileSizeMethod.GetFileSize(1024L * 1024 * 1024))
    End Sub
End Class
