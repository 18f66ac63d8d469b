Namespace Core.UI
''' <summary>
''' What a colleague did, as ContactList tells GUIContext.
''' </summary>
Public Enum Activity
    LogIn
    Logout
    StatusChanged
    Update
End Enum
End Namespace
