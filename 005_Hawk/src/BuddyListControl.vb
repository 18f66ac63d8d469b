' Shows each buddy as a PictureBox tile in BuddyListPanel and keys each tile by its login name
' through the control's Name. AddBuddy builds a tile, hooks its mouse handlers, gives it a tooltip
' stored in BuddyToolTips and draws it. UpdateStatus reuses the same tile and tooltip to redraw
' it, and RemoveBuddy disposes both. The shared BuddyInfoToolTip field must point at the right
' tooltip before ToolTipInfo runs. Clicking a tile looks up the buddy's chat window in
' ContactList.BuddyChatWind by its "user@MACHINE" key and brings that window forward.
Imports Hawk.Client
Imports Hawk.Settings
Imports Hawk.CoreValues
Imports Hawk.Core.UI

Public Class BuddyListControl

    ''' <summary>
    ''' Working slot that ToolTipInfo writes into; AddBuddy and UpdateStatus point it at the tile's
    ''' own tooltip before each call.
    ''' </summary>
    Private BuddyInfoToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Keyed by UserName, the same key the tiles use as their Name.
    ''' </summary>
    Private BuddyToolTips As New Dictionary(Of String, System.Windows.Forms.ToolTip)

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Sub AddBuddy( _
    ByVal BuddyInfo As IUserInfo)

        ' Tiles key on login name alone, so a repeated AddBuddy for a shown name does nothing: no
        ' sound, no redraw.
        If Not BuddyListPanel.Controls.ContainsKey(BuddyInfo.UserName) Then
            Dim BuddyCt As New System.Windows.Forms.PictureBox
            ' Throws InvalidCastException if the IUserInfo is not a UserInfo.
            Dim HawkUser As UserInfo = DirectCast(BuddyInfo, UserInfo)
            With BuddyCt
                ' Name lets Controls.ContainsKey and the string indexer find the tile; Tag is what
                ' Buddy_Click reads.
                .Name = HawkUser.UserName
                .Tag = HawkUser
            End With
            AddHandler BuddyCt.MouseEnter, AddressOf Buddy_MouseEnter
            ' Hover reuses the enter handler, so the hand cursor and border come back if a leave
            ' event reset them while the pointer stayed on the tile.
            AddHandler BuddyCt.MouseHover, AddressOf Buddy_MouseEnter
            AddHandler BuddyCt.MouseLeave, AddressOf Buddy_MouseLeave
            AddHandler BuddyCt.Click, AddressOf Buddy_Click

            ' The login sound plays only for a tile added while Online.
            If SettingsProvider.Current.Settings.GeneralSettings.AudioAlerts And HawkUser.Status = UserStatus.Online Then
                My.Computer.Audio.Play(My.Resources.login, AudioPlayMode.Background)
            End If

            ' The tile is added and sized by SetupAnchors before drawing, because DrawGrpx sizes
            ' its bitmap from the tile's Width and Height.
            BuddyListPanel.Controls.Add(BuddyCt)
            SetupAnchors()

            ' Each tile has its own tooltip, which UpdateStatus takes up again.
            BuddyInfoToolTip = New System.Windows.Forms.ToolTip
            ' Indexer assignment replaces an existing entry instead of throwing on a duplicate
            ' key.
            BuddyToolTips(HawkUser.UserName) = BuddyInfoToolTip
            ToolTipInfo(HawkUser, BuddyCt)
            'Draw Graphic
            DrawGrpx(HawkUser, BuddyCt)
        End If

    End Sub

    Public Sub RemoveBuddy( _
    ByVal BuddyInfo As UserInfo)

        If BuddyListPanel.Controls.ContainsKey(BuddyInfo.UserName) Then
            Dim BuddyCt As Control = BuddyListPanel.Controls(BuddyInfo.UserName)
            BuddyListPanel.Controls.Remove(BuddyCt)
            ' Throws KeyNotFoundException if the tile has no tooltip entry.
            BuddyToolTips(BuddyInfo.UserName).Dispose()
            ' Unlike the login sound, the logout sound does not depend on the buddy's status.
            If SettingsProvider.Current.Settings.GeneralSettings.AudioAlerts Then
                My.Computer.Audio.Play(My.Resources.logout, AudioPlayMode.Background)
            End If
            BuddyCt.Dispose()
            ' Re-anchoring runs after removal so that, if the first tile went, the new first tile
            ' gets the explicit width.
            SetupAnchors()
        End If

    End Sub

    Public Sub UpdateStatus(ByVal BuddyInfo As IUserInfo)

        If BuddyListPanel.Controls.ContainsKey(BuddyInfo.UserName) Then
            Dim BuddyCt As PictureBox = BuddyListPanel.Controls(BuddyInfo.UserName)
            Dim HawkUser As UserInfo = DirectCast(BuddyInfo, UserInfo)
            With BuddyCt
                .Name = HawkUser.UserName
                .Tag = HawkUser
            End With
            ' Without this, ToolTipInfo would rewrite whichever tooltip was created last rather
            ' than this tile's.
            BuddyInfoToolTip = BuddyToolTips(HawkUser.UserName)
            ToolTipInfo(HawkUser, BuddyCt)
            'Draw Grapix
            DrawGrpx(HawkUser, BuddyCt)
        End If

    End Sub

    ''' <summary>
    ''' Fills BuddyInfoToolTip with the user's details; the caller must set that field first.
    ''' </summary>
    Private Sub ToolTipInfo(ByVal HawkUser As IUserInfo, ByVal HawkBuddy As PictureBox)

        BuddyInfoToolTip.Tag = HawkUser
        BuddyInfoToolTip.UseAnimation = True
        BuddyInfoToolTip.ShowAlways = True
        BuddyInfoToolTip.ToolTipTitle = HawkUser.DisplayName
        BuddyInfoToolTip.SetToolTip(HawkBuddy, "Display Name : " & HawkUser.DisplayName & _
        vbCrLf & "Login Name : " & HawkUser.UserName & _
        vbCrLf & "Computer Name : " & HawkUser.MachineName & _
        vbCrLf & "Status : " & HawkUser.Status.ToString & _
        vbCrLf & "IP Address : " & HawkUser.IPaddress.ToString)

    End Sub

    ''' <summary>
    ''' Composes a new bitmap the size of the tile: a white background, the avatar at 32x32 at
    ''' (3,3), an 18x18 status icon 21 px from the right edge at y=10, and the name from x=40. On a
    ''' 300-wide tile the icon spans x 279 to 297.
    ''' </summary>
    Private Overloads Sub DrawGrpx(ByVal HawkUser As IUserInfo, ByVal HawkBuddy As PictureBox)

        ' Throws InvalidCastException if DisplayImage is not a Bitmap.
        Dim DisplayBmp As Bitmap = DirectCast(HawkUser.DisplayImage, Drawing.Bitmap)
        Dim GrPxBmp As New Bitmap(HawkBuddy.Width, HawkBuddy.Height)
        Dim GrpxWrk As Graphics
        Dim FontBuddy As New Font("Verdana", 18, FontStyle.Regular)
        Dim FontBrush As Brush = Brushes.LightSeaGreen
        Dim DisplayName As String = HawkUser.DisplayName

        GrpxWrk = Graphics.FromImage(GrPxBmp)
        GrpxWrk.Clear(Color.White)
        GrpxWrk.DrawImage(DisplayBmp, 3, 3, 32, 32)
        ' A status outside these five cases draws no icon.
        Select Case HawkUser.Status
            Case UserStatus.Online
                GrpxWrk.DrawImage(My.Resources.online, HawkBuddy.Width - 21, 10, 18, 18)
            Case UserStatus.Busy
                GrpxWrk.DrawImage(My.Resources.busy, HawkBuddy.Width - 21, 10, 18, 18)
            Case UserStatus.BeRightBack
                GrpxWrk.DrawImage(My.Resources.rightback, HawkBuddy.Width - 21, 10, 18, 18)
            Case UserStatus.Away
                GrpxWrk.DrawImage(My.Resources.away, HawkBuddy.Width - 21, 10, 18, 18)
            Case UserStatus.Offline
                GrpxWrk.DrawImage(My.Resources.offline, HawkBuddy.Width - 21, 10, 18, 18)
        End Select

        Dim uwName As SizeF = GrpxWrk.MeasureString(DisplayName, FontBuddy)
        ' Centres the text vertically; if MeasureString returns a height of 28 on a 40-high tile,
        ' the text starts at (40-28)/2 = 6.
        GrpxWrk.DrawString(DisplayName, FontBuddy, FontBrush, 40, (HawkBuddy.Height - uwName.Height) / 2)
        GrpxWrk.Dispose()
        FontBuddy.Dispose()
        ' Every redraw makes a new bitmap, so the previous one is released before it is replaced.
        If HawkBuddy.Image IsNot Nothing Then HawkBuddy.Image.Dispose()
        HawkBuddy.Image = GrPxBmp
        ' Refresh repaints immediately instead of waiting for the next paint message.
        HawkBuddy.Refresh()

    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            ' Counts every control in the panel, which here are the tiles.
            Return BuddyListPanel.Controls.Count
        End Get
    End Property

    Public Sub Clear()

        ' Always takes index 0 because each removal shifts the remaining controls down.
        Do Until BuddyListPanel.Controls.Count = 0
            Dim BuddyCt As Control = BuddyListPanel.Controls(0)
            BuddyListPanel.Controls.Remove(BuddyCt)
            BuddyCt.Dispose()
        Loop

    End Sub

    ''' <summary>
    ''' Only the first tile gets an explicit width; every tile gets a height of 40, and the others
    ''' get Left|Right anchors.
    ''' </summary>
    Private Sub SetupAnchors()

        If BuddyListPanel.Controls.Count > 0 Then
            Dim Idx As Integer

            For Idx = 0 To BuddyListPanel.Controls.Count - 1
                Dim BuddyCt As Control = BuddyListPanel.Controls(Idx)

                If Idx = 0 Then 'The first item of the List
                    BuddyCt.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                    ' Example: a 250-wide panel with a 17-px scrollbar gives 250-17-15 = 218.
                    BuddyCt.Width = BuddyListPanel.Width - SystemInformation.VerticalScrollBarWidth - 15
                    BuddyCt.Height = 40
                Else
                    BuddyCt.Anchor = AnchorStyles.Left Or AnchorStyles.Right
                    BuddyCt.Height = 40
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Reapplies the first tile's width whenever the panel lays out, because its Top|Left anchor
    ''' does not widen it.
    ''' </summary>
    Private Sub BuddyList_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles BuddyListPanel.Layout

        If Not BuddyListPanel.Controls.Count = 0 Then
            BuddyListPanel.Controls.Item(0).Width = BuddyListPanel.Size.Width - SystemInformation.VerticalScrollBarWidth - 15
            BuddyListPanel.Controls.Item(0).Height = 40
        End If

    End Sub

    ''' <summary>
    ''' Entering the panel's empty area clears the border on every tile, catching any tile whose
    ''' leave event kept its border.
    ''' </summary>
    Private Sub BuddyListControl_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles BuddyListPanel.MouseEnter

        Me.Cursor = Cursors.Default

        If BuddyListPanel.Controls.Count > 0 Then
            Dim Idx As Integer
            For Idx = 0 To BuddyListPanel.Controls.Count - 1
                ' Assumes every control in the panel is a PictureBox; any other type would fail
                ' this cast.
                Dim BuddyCt As PictureBox = BuddyListPanel.Controls(Idx)
                BuddyCt.BorderStyle = BorderStyle.None
            Next
        End If

    End Sub

    Private Sub Buddy_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)

        Me.Cursor = Cursors.Hand

        If TypeOf sender Is PictureBox Then
            Dim BuddyCt As PictureBox = sender
            BuddyCt.BorderStyle = BorderStyle.FixedSingle
        End If

    End Sub

    Private Sub Buddy_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)

        Me.Cursor = Cursors.Default

        If TypeOf sender Is PictureBox Then
            Dim BuddyCt As PictureBox = sender
            ' Mono rebuilds the tile's window when its border changes and reports a leave while
            ' the pointer is still on it; clearing the border then would loop and swallow clicks.
            If Not BuddyCt.ClientRectangle.Contains(BuddyCt.PointToClient(MousePosition)) Then BuddyCt.BorderStyle = BorderStyle.None
        End If

    End Sub

    ''' <summary>
    ''' Builds the same "user@MACHINE" key that ContactList uses. The indexer throws
    ''' KeyNotFoundException unless CheckChatWindow has already created a window for this buddy.
    ''' </summary>
    Private Sub Buddy_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If TypeOf sender Is PictureBox Then
            Dim BuddyCt As PictureBox = sender
            If TypeOf BuddyCt.Tag Is UserInfo Then
                Dim User As String = DirectCast(BuddyCt.Tag, UserInfo).UserName
                Dim Machine As String = DirectCast(BuddyCt.Tag, UserInfo).MachineName
                Dim BuddyChatInfo As String = User & "@" & Machine.ToUpper

                Dim ChatWind As ChatWindowFrm = ContactList.BuddyChatWind(BuddyChatInfo)

                ' A minimised window is restored before it is shown and focused.
                If ChatWind.WindowState = FormWindowState.Minimized Then
                    ChatWind.WindowState = FormWindowState.Normal
                    SetChatWindow(ChatWind)
                Else
                    SetChatWindow(ChatWind)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' TopMost is set and then cleared, which raises the window above others without leaving it
    ''' always on top.
    ''' </summary>
    Private Sub SetChatWindow(ByVal ChatWind As ChatWindowFrm)

        With ChatWind
            .TopMost = True
            .ShowMe()
            .Focus()
            .TopMost = False
        End With

    End Sub

End Class
