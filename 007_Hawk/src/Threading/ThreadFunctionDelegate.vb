Namespace Threading
''' <summary>
''' Parameterless signature for the method HawkThread runs.
''' </summary>
Public Delegate Sub ThreadFunctionDelegate()
End Namespace
