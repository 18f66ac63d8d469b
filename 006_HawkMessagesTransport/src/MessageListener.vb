Imports System.Net.Sockets
Imports System.Threading
Imports Hawk.Messages
Imports Hawk.Serialization.SerializationHelper

''' <summary>
''' Accepts TCP connections on one endpoint, reads one message from each and hands it to
''' MessageClassification, one connection after another so messages keep their order. On the
''' presence endpoint a UserInfoMessage is first answered on the same socket with the own info.
''' </summary>
Public Class MessageListener
    Private ReadOnly Listener As TcpListener
    Private ReadOnly AnswerUserInfo As Boolean

    Public Sub New(ByVal EndPoint As IPEndPoint, Optional ByVal AnswerUserInfo As Boolean = False)
        Listener = New TcpListener(EndPoint)
        Me.AnswerUserInfo = AnswerUserInfo
    End Sub

    Public Sub Start()
        Listener.Start()
        Dim ListenThread As New Thread(AddressOf AcceptMessages)
        ListenThread.IsBackground = True
        ListenThread.Start()
    End Sub

    Private Sub AcceptMessages()
        Do
            Dim ClientSocket As Socket = Listener.AcceptSocket()
            Try
                Dim Msg As Object = ReadMessage(ClientSocket)
                If AnswerUserInfo AndAlso TypeOf Msg Is UserInfoMessage Then
                    Dim GiveInfo As New GiveUserInfoMessage
                    GiveInfo.GiveUserinfo(ClientSocket, Msg.Sender)
                End If
                MessageClassification.RecievedMessageType(Msg)
            Catch ex As Exception
            Finally
                ClientSocket.Close()
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Reads until the bytes received so far make one whole message. A sender that waits for an
    ''' answer keeps its socket open, so the end of the stream is not awaited.
    ''' </summary>
    Public Shared Function ReadMessage(ByVal ClientSocket As Socket) As Object
        Dim Received As New IO.MemoryStream
        Dim Buffer(8191) As Byte
        Do
            Dim Count As Integer = ClientSocket.Receive(Buffer)
            If Count = 0 Then Throw New IO.EndOfStreamException("The connection closed before a whole message arrived.")
            Received.Write(Buffer, 0, Count)
            Try
                Return DeSerialize(Received.ToArray)
            Catch ex As Exception
                ' Not whole yet: read on.
            End Try
        Loop
    End Function
End Class
