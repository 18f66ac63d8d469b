Imports System.Drawing
Imports system.Net
''' <summary>
''' Serializable Class for User Information of Peers
''' </summary>
<Serializable()> _
Public Class UserInfo
    Implements IUserInfo
    'Properties for Users
    'Proeprty: DisplayName
    Public Property DisplayName As String Implements IUserInfo.DisplayName
    'Property: UserName
    Public Property UserName As String Implements IUserInfo.UserName
    'Property: DisplayImage
    Public Property DisplayImage As Image Implements IUserInfo.DisplayImage
    'Property: Status
    Public Property Status As UserStatus Implements IUserInfo.Status
    'Property: MachineName
    Public Property MachineName As String Implements IUserInfo.MachineName
    'Property: PresenceEndPoint
    Public Property PresenceEndPoint As IPEndPoint Implements IUserInfo.PresenceEndPoint
    'Property: ChatEndPoint
    Public Property ChatEndPoint As IPEndPoint Implements IUserInfo.ChatEndPoint
    'Property: IPaddress()
    Public Property IPaddress As IPAddress Implements IUserInfo.IPaddress

    ''' <summary>
    ''' UserInfo() / Constructor is providing Values for UserInfo from Local MachineInstance
    ''' </summary>
    Public Sub New()
        ' Values are read from the local machine once, at construction; later changes there do not
        ' reach this instance.
        DisplayName = Hawk.CoreValues.CoreValue.MyMachine.DisplayName
        UserName = Hawk.CoreValues.CoreValue.MyMachine.UserName
        ' A new profile always starts with the bundled default picture and Online status.
        DisplayImage = My.Resources.Resources._default
        Status = UserStatus.Online
        MachineName = Hawk.CoreValues.CoreValue.MyMachine.MachineName
        PresenceEndPoint = Hawk.CoreValues.CoreValue.MyMachine.PresEndpoint
        ChatEndPoint = Hawk.CoreValues.CoreValue.MyMachine.ChatEndpoint
        IPaddress = Hawk.CoreValues.CoreValue.MyMachine.LocalIPAddress
    End Sub
    ''' <summary>
    ''' UserInfo() / Constructor is providing Values for UserInfo from IUserInfo
    ''' </summary>
    ''' <param name="userinfo">IUserInfo Object providing Values</param>
    Public Sub New(userinfo As IUserInfo)
        ' Copies each member as given; the image and endpoints are assigned, not cloned, and
        ' userinfo must not be Nothing.
        DisplayName = userinfo.DisplayName
        UserName = userinfo.UserName
        DisplayImage = userinfo.DisplayImage
        Status = userinfo.Status
        MachineName = userinfo.MachineName
        PresenceEndPoint = userinfo.PresenceEndPoint
        ChatEndPoint = userinfo.ChatEndPoint
        IPaddress = userinfo.IPaddress
    End Sub
    Public Overrides Function ToString() As String
        ' DisplayName must be set before ToString is called.
        Return String.Format("{0}'s User Info ", DisplayName.ToString())
    End Function
End Class
