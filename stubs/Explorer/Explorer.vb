' Stand-in for Windows Explorer, which these machines lack. FileTransferfrm starts
' "explorer.exe /select,<file>" to show a received file; the build puts this program beside
' Hawk.exe, where Mono runs it from the current folder, and it reports the file it was asked to
' select.
Module Explorer
    Sub Main(ByVal Args As String())
        Dim Request As String = String.Join(" ", Args)
        If Request.StartsWith("/select,") Then
            Console.WriteLine("explorer: select " & Request.Substring("/select,".Length))
        Else
            Console.WriteLine("explorer: open " & Request)
        End If
    End Sub
End Module
