Namespace FileTransfer
''' <summary>
''' A byte count as text for the transfer window and the invitation.
''' </summary>
Public Class FileSizeMethod
    Public Shared Function GetFileSize(ByVal Bytes As Long) As String
        If Bytes < 1024 Then Return Bytes & " Bytes"
        If Bytes < 1024 ^ 2 Then Return (Bytes / 1024).ToString("0.00") & " KB"
        If Bytes < 1024 ^ 3 Then Return (Bytes / 1024 ^ 2).ToString("0.00") & " MB"
        Return (Bytes / 1024 ^ 3).ToString("0.00") & " GB"
    End Function
End Class
End Namespace
