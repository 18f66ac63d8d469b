Imports Hawk.Client.FileTransfer

Namespace FileTransfer
Public Class FileTransferHandler
  ''' <summary>
  ''' Carries the peer from FileTransferReceive to ReceiveFileThread, since ThreadContext.Send
  ''' passes only the file info.
  ''' </summary>
  Shared UserInfo As Client.IUserInfo
  ''' <summary>
  ''' Keyed by file name; each window removes its own entry when disposed, so the name can be added
  ''' again.
  ''' </summary>
  Public Shared FileTransferWindow As Dictionary(Of String, FileTransferfrm) = New Dictionary(Of String, FileTransferfrm)

  ''' <summary>
  ''' FileTransferSend-simple file transfer over nekwork
  ''' </summary>
  ''' <param name="Finfo"></param>
  ''' <param name="Uinfo"></param>
  ''' <remarks></remarks>
  Public Shared Sub FileTransferSend(ByVal Finfo As Client.FileTransfer.IFileInfo, ByVal Uinfo As Client.IUserInfo)

    Dim FTwindowname = Finfo.FileName

    ' Item throws KeyNotFoundException unless a window is already registered under this file name.
    Dim ftfrm = FileTransferWindow.Item(FTwindowname)
    ftfrm.SendFileThread(Uinfo)
  End Sub

  ''' <summary>
  ''' FileTransferReceive(IPaddress)-simple file transfer over nekwork
  ''' </summary>
  ''' <param name="Finfo"></param>
  ''' <remarks></remarks>
  Public Shared Sub FileTransferReceive(ByVal Finfo As Client.FileTransfer.IFileInfo, ByVal Uinfo As Client.IUserInfo)
    UserInfo = Uinfo
    ' Builds and shows the window through ThreadContext instead of on the caller's thread.
    CoreValues.CoreValue.ThreadContext.Send(AddressOf ReceiveFileThread, Finfo)
  End Sub

  Public Shared Sub ReceiveFileThread(ByVal Finfo As Client.FileTransfer.IFileInfo)

    Dim FTwindowname = Finfo.FileName
    ' Add throws if a window for the same file name is still registered.
    FileTransferWindow.Add(FTwindowname, New FileTransferfrm(FTwindowname, Finfo, UserInfo, Client.FileTransfer.FileTransferType.FileReceive))
    Dim ftfrm = FileTransferWindow.Item(FTwindowname)
    ftfrm.Show()
    ftfrm.ReceiveFileThread(UserInfo)
  End Sub

  Public Shared Sub FileTranferCanceled(ByVal Finfo As Client.FileTransfer.IFileInfo, ByVal Uinfo As Client.IUserInfo)
    Dim FileTransfercanelmessage = New Messages.Transport.SendFileTransferCancelMessage
    ' Notifies the peer's chat endpoint that this file's transfer was cancelled.
    FileTransfercanelmessage.SendFileTranfserCancelMessage(Uinfo.IPaddress, Uinfo.ChatEndPoint, Finfo)
  End Sub

End Class
End Namespace
