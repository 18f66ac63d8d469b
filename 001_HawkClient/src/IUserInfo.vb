Imports System.Drawing
Imports System.Net
''' <summary>
''' IUserInfo Interface for User Information of Peers 
''' </summary>
Public Interface IUserInfo
    'Properties for Users
    'Proeprty: DisplayName
    Property DisplayName As String
    'Property: UserName
    Property UserName As String
    'Property: DisplayImage
    Property DisplayImage As Image
    'Property: Status
    Property Status As UserStatus
    'Property: MachineName
    Property MachineName As String
    'Property: PresenceEndPoint
    Property PresenceEndPoint As IPEndPoint
    'Property: ChatEndPoint
    Property ChatEndPoint As IPEndPoint
    'Property: IPaddress
    Property IPaddress As IPAddress
End Interface
