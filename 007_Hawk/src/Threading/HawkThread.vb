Imports System.Threading
Namespace Threading
Public Class HawkThread
    'Creating a Thread Instance
    Private HawkThreadFunction As ThreadFunctionDelegate
    Private HawkProcessingThread As Thread
    Private Started As Boolean = False
    Public Sub New(ByRef HawkthreadMethod As ThreadFunctionDelegate)
        HawkThreadFunction = HawkthreadMethod
        ' The thread is created here but runs only once Start is called.
        HawkProcessingThread = New Thread(AddressOf ThreadFunction)
    End Sub
    Public Sub Start()
        'Start The Process
        If (Started <> True) Then
            HawkProcessingThread.Start()
            Started = True
        End If
    End Sub
    Private Sub ThreadFunction()
        'Thread Function to Begin Invoke Method
        HawkThreadFunction.BeginInvoke(AddressOf HawkThreadFunction.EndInvoke, Nothing)
        Return
    End Sub
End Class
End Namespace
