''' <summary>
''' Enum for User Status
''' </summary>
Public Enum UserStatus
    'Users Status
    Online
    Busy
    BeRightBack
    Away
    Idle
    ''' <summary>
    ''' Values run 0 to 5 in declaration order; reordering changes the number behind each status.
    ''' </summary>
    Offline
End Enum
