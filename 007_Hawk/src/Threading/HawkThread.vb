Imports System.Threading
Namespace Threading
Public Class HawkThread
    'Creating a Thread Instance
    Private HawkThreadFunction As ThreadFunctionDelegate
    Private HawkProcessingThread As Thread
    Private Hawk_startedValue As Boolean = False
    Public Sub New(ByRef HawkthreadMethod As ThreadFunctionDelegate)
        HawkThreadFunction = HawkthreadMethod
        HawkProcessingThread = New Thread(AddressOf ThreadFunction)
    End Sub
    Public Sub Start()
        'Start The Process
        If (Hawk_startedValue <> True) Then
            HawkProcessingThread.Start()
            Hawk_startedValue = True
        End If
    End Sub
    Private Sub ThreadFunction()
        'Thread Function to Begin Invoke Method
        HawkThreadFunction.BeginInvoke(AddressOf HawkThreadFunction.EndInvoke, Nothing)
        Return
    End Sub
End Class
End Namespace
