Imports System.Net.Sockets
Imports System.Threading
Imports System.IO
Imports System.Net

Public Class FileTransferfrm

  ''' <summary>
  ''' Negated click position inside the form; adding it to the cursor's screen position gives the
  ''' form's new top-left corner.
  ''' </summary>
  Dim mouseOffset As Point
  Private Sub FileTransferfrm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
    ' Get mouse position relative to this window
    mouseOffset = New Point(-e.X, -e.Y)
  End Sub
  Private Sub FileTransferfrm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
    ' Move window
    If e.Button = Windows.Forms.MouseButtons.Left Then
      ' Example: clicked at (10, 20), cursor now at screen (300, 400), so the form moves to (290,
      ' 380).
      Dim mousePos As Point = Control.MousePosition
      mousePos.Offset(mouseOffset.X, mouseOffset.Y)
      Me.Location = mousePos
    End If
  End Sub

#Region " Default members "

  ''' <summary>
  ''' Key of this window in FileTransferHandler.FileTransferWindow, removed again in DisposeWindow.
  ''' </summary>
  Dim FileTransferName As String
  ''' <summary>
  ''' Default Constructor
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub New(ByVal SFname As String, ByVal Finfo As Client.FileTransfer.IFileInfo, ByVal Uinfo As Client.IUserInfo, ByVal Tranfertype As Client.FileTransfer.FileTransferType)

    ' This call is required by the designer.
    InitializeComponent()

    UserInfo = Uinfo
    FileTransferName = SFname
    'intializing the passed values to respective varibles
    FileInfo = Finfo
    FileName = Finfo.FileName
    FileNamePath = Finfo.FileNamePath
    NoOfPackets = Finfo.NoOfPackets
    FileSizeBytes = Finfo.FileSizeBytes

    ' Each pass of the send or receive loop calls PerformStep once, and the bar stops at Maximum
    ' if passes exceed NoOfPackets.
    FileProgressBar.Maximum = NoOfPackets
    FileProgressBar.Step = 1

    FTranfertype = Tranfertype

    ' Any other transfer type leaves the designer's title and waiting text.
    If Tranfertype = Client.FileTransfer.FileTransferType.FileSend Then
      Me.Text = "Sending File...."
    ElseIf Tranfertype = Client.FileTransfer.FileTransferType.FileReceive Then
      Me.Text = "Receiving File...."
      WaitingLbl.Text = "Waiting for connection to Receive File..."
    End If

  End Sub

  Dim transferClient As TcpClient = Nothing
  Dim Listener As TcpListener = Nothing
  Dim netstream As NetworkStream = Nothing
  ''' <summary>
  ''' Chunk size in bytes for both directions; the last chunk may be shorter.
  ''' </summary>
  Dim BufferSize As Integer = 1024
  Dim SendingBuffer(BufferSize - 1) As Byte
  Dim FileInfo As Hawk.Client.FileTransfer.IFileInfo
  Dim FileNamePath As String
  Dim FileName As String
  Dim NoOfPackets As Integer
  Dim FileSizeBytes As Long
  ''' <summary>
  ''' Running total of bytes sent; reaching FileSizeBytes ends the send loop.
  ''' </summary>
  Dim totalreadbytes As Long = 0
  Dim ReadBytes As Integer
  Dim CurrentPacketLength As Integer

  'This si for recieving data
  Dim MyIP As System.Net.IPAddress = Client.ClientValues.MySelf.IPaddress
  Dim RecData(0 To BufferSize - 1) As Byte
  Dim RecBytes As Integer
  ''' <summary>
  ''' Running total of bytes actually received, compared with FileSizeBytes to end the receive loop.
  ''' </summary>
  Dim totalrecbytes As Long = 0
  Dim UserInfo As Client.IUserInfo
  ''' <summary>
  ''' Set by CancelTransfer or the receive timeout and checked once per loop pass.
  ''' </summary>
  Dim CancelPending = False


  Dim FTranfertype As Client.FileTransfer.FileTransferType
  Dim Downloadpath = Settings.SettingsProvider.Current.Settings.GeneralSettings.DownloadsFolder


#End Region

#Region " Form Visibilty "

  Private Sub FileTransferfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    FileNamelbl.Visible = False
    Label2.Visible = False
    Sizelbl.Visible = False
    RemSizelbl.Visible = False
    Label5.Visible = False
    FileProgressBar.Visible = False
    CancelBtn.Visible = True
    WaitingLbl.Visible = True
  End Sub
#End Region

#Region " File Send & Receive "

  ''' <summary>
  ''' Call Send(IP)-multithreaded
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub SendFileThread(ByVal Uinfo As Client.IUserInfo)
    UserInfo = Uinfo
    ' Starts SendFile on a new HawkThread; UserInfo must be set first because SendFile reads it
    ' for the peer address.
    Dim t = New Threading.HawkThread(AddressOf SendFile)
    t.Start()
  End Sub

  ''' <summary>
  ''' Call Receive(IP)-multithreaded
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub ReceiveFileThread(ByVal Uinfo As Client.IUserInfo)
    UserInfo = Uinfo
    ' Listening before this returns, so the acceptance sent next finds the port open.
    Listener = New TcpListener(MyIP, 7769)
    Listener.Start()
    Dim t = New Threading.HawkThread(AddressOf ReceiveFile)
    t.Start()
  End Sub

#End Region

#Region "Send File"

  ''' <summary>
  '''   FileTransfer:SendFile(IPaddress)-simple file transfer over network
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub SendFile()

    ' Set the name for the thread
    System.Threading.Thread.CurrentThread.Name = FileName + " Sending Thread"
    Dim TransferSucces = False
    Dim sb As FileStream = Nothing

    Try
      transferClient = New TcpClient()
      ' Fails unless the peer has already opened its listener on port 7769; the failure lands in
      ' the Catch below.
      transferClient.Connect(UserInfo.IPaddress, 7769)
      netstream = transferClient.GetStream

      CancelPending = False

      CoreValues.CoreValue.ThreadContext.Send(AddressOf SetVisible, Me)


      ''Send File Thread

      sb = New FileStream(FileNamePath, FileMode.Open, FileAccess.Read)
      ' Counts the bytes still to read; it drives chunk sizing, while totalreadbytes decides
      ' completion.
      Dim filesize As Long = sb.Length

      ''*************************** Sending File**********************************
      While True
        ' Example, 2500-byte file: chunks of 1024, 1024, then an exactly sized 452; a 2048-byte
        ' file ends with a full chunk via the Else branch.
        If filesize > BufferSize Then
          CurrentPacketLength = BufferSize
          filesize = filesize - CurrentPacketLength
        Else
          CurrentPacketLength = filesize
          SendingBuffer = New Byte(CurrentPacketLength - 1) {}
        End If

        ReadBytes = sb.Read(SendingBuffer, 0, CurrentPacketLength)
        totalreadbytes += ReadBytes
        ' Writes the whole buffer, whose length equals the chunk size on every pass.
        netstream.Write(SendingBuffer, 0, SendingBuffer.Length)

        ' Formats the cumulative bytes sent, not the bytes remaining, for the size label.
        Dim FormatedFileReadBytes = FileTransfer.FileSizeMethod.GetFileSize(totalreadbytes)

        CoreValues.CoreValue.ThreadContext.Send(AddressOf PerformProgress, FormatedFileReadBytes)

        ' Compared with FileSizeBytes from the file info rather than the stream length read above.
        If totalreadbytes >= FileSizeBytes Then
          TransferSucces = True
          Exit While
        End If

        ' A cancel takes effect only after the current chunk has been written.
        If CancelPending Then
          HawkBox.MsgBox.HawkMsgBox("File Transfer Task Cancel By User", HawkBox.HawkMsgType.Critical)
          Exit While
        End If
      End While
      sb.Flush()
      sb.Close()
      netstream.Close()
      transferClient.Close()
    Catch ex As Exception
      If sb IsNot Nothing Then sb.Close()
      If transferClient IsNot Nothing Then transferClient.Close()
      HawkBox.MsgBox.HawkMsgBox("File Transfer Canceled or Error Occured Check Network Connection", HawkBox.HawkMsgType.Critical)
    End Try

    If TransferSucces Then
      HawkBox.MsgBox.HawkMsgBox("File Successfully Sent...", HawkBox.HawkMsgType.Information)
    End If
    DisposeWindow(False)
  End Sub

#End Region

#Region " Receive File "

  ''' <summary>
  ''' FileTransfer:RecieveFile(IPaddress)-simple file transfer over network
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub ReceiveFile()

    ' Set the name for the thread
    System.Threading.Thread.CurrentThread.Name = FileName + " Receiving Thread"
    Dim TransferSucces = False
    Dim file As FileStream = Nothing

    Try
      ' Blocks until the sender connects to the listener opened in ReceiveFileThread.
      transferClient = Listener.AcceptTcpClient()

      netstream = transferClient.GetStream()

      CancelPending = False
      CoreValues.CoreValue.ThreadContext.Send(AddressOf SetVisible, Me)

      ''Receiving File


      If (Not System.IO.Directory.Exists(Downloadpath)) Then
        IO.Directory.CreateDirectory(Downloadpath)
      End If

      ' FileMode.Create overwrites an existing download with the same name.
      file = New FileStream(SaveFilePath(), FileMode.Create, FileAccess.Write)

      System.Threading.Thread.Sleep(50)

      '*************************** Receiving File **********************************
      Dim filesize As Long = FileSizeBytes


      ' Measures how long reads keep returning no data; any received data resets it.
      Dim stopWatch = New Stopwatch()

      stopWatch.Reset()

      While True
        If filesize > BufferSize Then
          CurrentPacketLength = BufferSize
          filesize = filesize - CurrentPacketLength
        Else
          CurrentPacketLength = filesize

          RecData = New Byte(CurrentPacketLength - 1) {}
        End If
        ' Read may return fewer bytes than requested; the file and total use RecBytes, while
        ' filesize above drops by the full requested length.
        RecBytes = netstream.Read(RecData, 0, CurrentPacketLength)
        file.Write(RecData, 0, RecBytes)
        totalrecbytes += RecBytes

        If RecBytes > 0 Then
          Dim FormatedFileReadBytes = FileTransfer.FileSizeMethod.GetFileSize(totalrecbytes)
          CoreValues.CoreValue.ThreadContext.Send(AddressOf PerformProgress, FormatedFileReadBytes)

          stopWatch.Reset()


        Else

          ' Read returns 0 once the sender closes the connection; Start on a running stopwatch
          ' keeps it counting, so idle time accumulates across passes.
          stopWatch.Start()

          ' After 30 * 1000 = 30000 ms with no data, the transfer is treated as cancelled.
          If stopWatch.ElapsedMilliseconds >= 30 * 1000 Then
            CancelPending = True
          End If

        End If

        If totalrecbytes >= FileSizeBytes Then
          TransferSucces = True
          Exit While
        End If

        If CancelPending Then
          HawkBox.MsgBox.HawkMsgBox("File Transfer Task Cancel By User", HawkBox.HawkMsgType.Critical)
          Exit While
        End If

      End While

      file.Flush()
      file.Close()
      netstream.Close()
      transferClient.Close()

    Catch ex As Exception
      If file IsNot Nothing Then file.Close()
      If transferClient IsNot Nothing Then transferClient.Close()
      HawkBox.MsgBox.HawkMsgBox("File Transfer Canceled or Error Occured Check Network Connection", HawkBox.HawkMsgType.Critical)
    End Try

    ' Opens Explorer with the saved file selected via its /select switch.
    If TransferSucces Then
      HawkBox.MsgBox.HawkMsgBox("File  Succesfully Received...", HawkBox.HawkMsgType.Information)

      Dim Info = New System.Diagnostics.ProcessStartInfo()
      Info.FileName = "explorer.exe"
      Info.Arguments = "/select,""" & SaveFilePath() & """"

      System.Diagnostics.Process.Start(Info)


    Else
      ' Removes the partial download on cancel, timeout or error; File.Delete does nothing if the
      ' file is absent.
      System.IO.File.Delete(SaveFilePath())
    End If

    ' Frees port 7769 so a later receive can listen on it again.
    Listener.Stop()

    DisposeWindow(False)
  End Sub

  Private Function SaveFilePath() As String
    ' Path.GetFileName drops any directory part of the sender's name, so a name like
    ' C:\docs\report.pdf is saved as report.pdf in the download folder.
    Return Downloadpath & "\" & Path.GetFileName(FileName)
  End Function
#End Region

#Region "Cancel trasfer"

  ''' <summary>
  ''' RemData is the formatted cumulative transferred size, shown as is; each call advances the bar
  ''' one step.
  ''' </summary>
  Private Sub PerformProgress(RemData As Object)
    Me.FileProgressBar.PerformStep()
    Me.RemSizelbl.Text = RemData.ToString
  End Sub

  Public Sub SetVisible()
    FileNamelbl.Visible = True
    Label2.Visible = True
    Sizelbl.Visible = True
    RemSizelbl.Visible = True
    Label5.Visible = True
    WaitingLbl.Visible = False
    FileNamelbl.Text = Me.FileName
    Sizelbl.Text = FileInfo.FileSize
    FileProgressBar.Visible = True
    Me.Update()
  End Sub

  Public Sub CancelTransfer()
    ' The running loop notices this only at the end of its current pass.
    CancelPending = True
  End Sub

  Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click, ClosePict.Click
    Me.Close()
  End Sub
#End Region

#Region "Dispose Window"

  ''' <summary>
  ''' True asks the user and acts only on Yes: it cancels, tells the peer, disposes and unregisters;
  ''' False disposes and unregisters without asking.
  ''' </summary>
  Public Sub DisposeWindow(ByVal disposing As Boolean)

    If (disposing) Then
      Dim CloseAppMsgBox = Hawk.HawkBox.MsgBox.HawkMsgBox("Do you want to Cancel File Tranfser Task", HawkBox.HawkMsgType.YesNo)

      If CloseAppMsgBox = MsgBoxResult.Yes Then

        ''Handle X button press event etc

        'If closing Hawk...they just pressed [Cancel] on the send window.
        CancelTransfer()

        ' Failures sending the cancel notice are ignored so the window still closes.
        Try
          FileTransfer.FileTransferHandler.FileTranferCanceled(FileInfo, UserInfo)
        Catch
        End Try

        If (disposing) Then
          If Not (components Is Nothing) Then
            components.Dispose()
          End If
        End If

        MyBase.Dispose(disposing)
        ' Unregisters the window so FileTransferHandler can add a new one under the same file
        ' name.
        FileTransfer.FileTransferHandler.FileTransferWindow.Remove(FileTransferName)

      End If

    Else
      ' Dispose(False) leaves the window on screen; close it on the UI thread, without asking.
      CoreValues.CoreValue.ThreadContext.Send(Sub(State) MyBase.Dispose(True), Nothing)
      FileTransfer.FileTransferHandler.FileTransferWindow.Remove(FileTransferName)
    End If

  End Sub
#End Region

End Class
