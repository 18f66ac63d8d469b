''' <summary>
''' Shared Values of the Client: own User Information and Buddylist
''' </summary>
Public Class ClientValues
    ''' <summary>
    ''' Built on first use of ClientValues, so MySelf takes the local machine's values at that
    ''' moment.
    ''' </summary>
    Public Shared MySelf As UserInfo = New UserInfo()
    ''' <summary>
    ''' Keys compare case-sensitively; adding an existing key throws.
    ''' </summary>
    Public Shared Buddylist As Dictionary(Of String, UserInfo) = New Dictionary(Of String, UserInfo)()
End Class
