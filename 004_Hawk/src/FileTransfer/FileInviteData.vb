Imports Hawk.Client.FileTransfer

Namespace FileTransfer
''' <summary>
''' An offer to send a file to a colleague: opens the waiting transfer window and sends the
''' invitation.
''' </summary>
Public Class FileInviteData
    Private ReadOnly Finfo As Client.FileTransfer.FileInfo

    Public Sub New(ByVal FilePath As String, ByVal FileName As String)
        Dim SizeBytes As Long = New IO.FileInfo(FilePath).Length
        ' FileTransferfrm sends the file in packets of 1024 bytes.
        Dim Packets As Integer = CInt(Math.Ceiling(SizeBytes / 1024))
        Finfo = New Client.FileTransfer.FileInfo(FilePath, FileName, FileSizeMethod.GetFileSize(SizeBytes), SizeBytes, Packets)
    End Sub

    Public Sub SendFileInviteData(ByVal IP As IPAddress, ByVal UInfo As Client.IUserInfo)
        ' GUIContext finds the window by the file name when the answer comes.
        Dim SendWindow As New FileTransferfrm(Finfo.FileName, Finfo, UInfo, FileTransferType.FileSend)
        FileTransferHandler.FileTransferWindow.Add(Finfo.FileName, SendWindow)
        SendWindow.Show()
        Dim InviteMessage As New Messages.Transport.SendFileInviteMessage
        InviteMessage.SendFileinviteMessage(IP, UInfo.ChatEndPoint, Finfo)
    End Sub
End Class
End Namespace
