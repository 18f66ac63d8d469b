Namespace HawkBox
'Hawk Message Box Type
Public Enum HawkMsgType
    Exclamation
    Critical
    Information
    YesNo
End Enum
End Namespace
