Imports Hawk.Settings
Imports Hawk.HawkBox

'Hawk Setting window
Public Class SettingFrm
    Dim mouseOffset As Point
    Dim GenSetting As GeneralSettings
    Dim PersSetting As PersonalSettings
    Dim ChatSetting As ChatSettings
    Dim ConnSetting As ConnectionSettings

    Public Sub New()
        InitializeComponent()
        ' The form background and the title label both start a drag, matching the MouseMove
        ' handler, which covers both.
        AddHandler Me.MouseDown, AddressOf SettingFrm_MouseDown
        AddHandler HawkSettingsTitle.MouseDown, AddressOf SettingFrm_MouseDown
    End Sub

    Private Sub SettingFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Gives the form its full height and width after being displayed
        Me.Height = 360
        Me.Width = 530
        'Reset tabs
        TabColors()
        'Set tab background present
        GenTab.BackColor = Color.PaleTurquoise
        Gen_Tab.BackColor = Color.PaleTurquoise
        'Set the general tabs Region(Shape)
        PanelRegionSetting(GeneralSettingPanel)
        'Shows the form with animation
        ShowME()
        'Loads default hawk settings
        LoadHawkSettings()
    End Sub
    'Overriding OnPaint event to paint the form outline
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        'Draw the round border
        Dim polygongeo As New System.Drawing.Drawing2D.GraphicsPath()
        ' Octagon with 12-pixel corners cut off. It is rebuilt on every paint from the current
        ' Width and Height, so it follows the size changes made during the open and close
        ' animations.
        Dim p(7) As Point
        p(0) = New Point(0, 12)
        p(1) = New Point(12, 0)
        p(2) = New Point(Me.Width - 12, 0)
        p(3) = New Point(Me.Width, 12)
        p(4) = New Point(Me.Width, Me.Height - 12)
        p(5) = New Point(Me.Width - 12, Me.Height)
        p(6) = New Point(12, Me.Height)
        p(7) = New Point(0, Me.Height - 12)
        polygongeo.AddPolygon(p)
        Me.Region = New System.Drawing.Region(polygongeo)
        polygongeo.Dispose()
    End Sub
    'Remember where the form was grabbed
    Private Sub SettingFrm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        mouseOffset = New Point(Left - MousePosition.X, Top - MousePosition.Y)
    End Sub
    'Make it possible to move the form
    Private Sub SettingFrm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, HawkSettingsTitle.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only left-button drags move the window. Its top-left corner goes to the cursor's
            ' screen position shifted by mouseOffset.
            Dim newLocation As Point = MousePosition
            newLocation.Offset(mouseOffset.X, mouseOffset.Y)
            Me.Location = newLocation
        End If

    End Sub
    'Show the form with animation
    Private Sub ShowME()
        ' The setting is read from the shared settings, so changing the checkbox takes effect the
        ' next time the window opens or closes.
        If SettingsProvider.Current.Settings.GeneralSettings.ShowAnimation Then
            Dim current As Size = Me.Size
            Dim h, w As Integer
            'Set the amount of distance between the form height and width until it gets to 25(Final height and width)
            h = (Me.Height / 25)
            w = (Me.Width / 25)
            ' The control count is read once, so the hide and show loops cover the same controls.
            Dim number_of_control As Integer = Me.Controls.Count

            'Set the height and width to 0 plus hide the controlls
            Me.Height = 0
            Me.Width = 0
            Me.Show()

            'Hide all the controls
            For i = 0 To number_of_control - 1
                Me.Controls(i).Hide()
            Next

            'Show form with animation
            For d = 1 To 25
                'Adds amount till theres 25left
                Me.Height += h
                Me.Width += w
                Me.Refresh()
            Next

            'Display the back the controls
            For i = 0 To number_of_control - 1
                Me.Controls(i).Show()
            Next
            ' Restores the exact size saved before the animation, covering the pixels lost to
            ' rounding in the step sizes.
            Size = current
            'If animation if false at settings then just show the form without any animation
        Else
            Me.Show()
        End If

    End Sub
     Private Sub GenTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenTab.Click, Gen_Tab.Click
         'Reset tabs
         TabColors()
         'Set tab background present
         GenTab.BackColor = Color.PaleTurquoise
         Gen_Tab.BackColor = Color.PaleTurquoise

         'Set panel visible
         GeneralSettingPanel.Visible = True
         PersonalSettingsPanel.Visible = False
         ChatSettingsPanel.Visible = False
         ConSettingsPanel.Visible = False

         'Set the regions(shape) of the panel
         PanelRegionSetting(GeneralSettingPanel)
         'Focus on first control in the tab
         StartupCheckbox.Focus()

     End Sub

     Private Sub PersTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PersTab.Click, Pers_Tab.Click
         'Resets tabs
         TabColors()
         'Set tab background present
         PersTab.BackColor = Color.PaleTurquoise
         Pers_Tab.BackColor = Color.PaleTurquoise

         'Set panel visible
         GeneralSettingPanel.Visible = False
         PersonalSettingsPanel.Visible = True
         ChatSettingsPanel.Visible = False
         ConSettingsPanel.Visible = False

         'Set the regions(shape) of the panel
         PanelRegionSetting(PersonalSettingsPanel)
         'Focus on first control in the tab
         DisplayNametxt.Focus()
     End Sub

     Private Sub ChatTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChatTab.Click, Chat_Tab.Click
         'Resets tabs
         TabColors()
         'Set tab background present
         ChatTab.BackColor = Color.PaleTurquoise
         Chat_Tab.BackColor = Color.PaleTurquoise

         'Set panel visible
         GeneralSettingPanel.Visible = False
         PersonalSettingsPanel.Visible = False
         ChatSettingsPanel.Visible = True
         ConSettingsPanel.Visible = False

         'Set the regions(shape) of the panel
         PanelRegionSetting(ChatSettingsPanel)
         'Focus on first control in the tab
         HistCheckBox.Focus()
     End Sub
     Private Sub ConnectionTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectionTab.Click, Connection_Tab.Click
         'Resets tabs
         TabColors()
         'Set tab background present
         ConnectionTab.BackColor = Color.PaleTurquoise
         Connection_Tab.BackColor = Color.PaleTurquoise

         'Set panel visible
         GeneralSettingPanel.Visible = False
         PersonalSettingsPanel.Visible = False
         ChatSettingsPanel.Visible = False
         ConSettingsPanel.Visible = True

         'Set the regions(shape) of the panel
         PanelRegionSetting(ConSettingsPanel)
         'Focus on first control in the tab
         PresPorttxt.Focus()
     End Sub
    'Setting the regions(shape) of the panel
     Private Sub PanelRegionSetting(ByVal SettingPanel As Panel)
         'Set height and width of the panel
         SettingPanel.Height = 268
         SettingPanel.Width = 500
         'Set Location
         SettingPanel.Location = New Point(15, 50)
         'Create the region shape
         Dim polygongeo As New System.Drawing.Drawing2D.GraphicsPath()
         ' Tab-shaped outline: the panel keeps its full height only for x from 0 to 225, slopes
         ' down to y = 25 at x = 250, and starts at y = 25 for the rest. The width and height must
         ' be set first because the outline uses them.
         Dim p(5) As Point
         p(0) = New Point(0, 0)
         p(1) = New Point(225, 0)
         p(2) = New Point(250, 25)
         p(3) = New Point(SettingPanel.Width, 25)
         p(4) = New Point(SettingPanel.Width, SettingPanel.Height)
         p(5) = New Point(0, SettingPanel.Height)
         polygongeo.AddPolygon(p)
         SettingPanel.Region = New System.Drawing.Region(polygongeo)
     End Sub

     'Resets the back color of all the tabs to white
     Private Sub TabColors()
         ' Every tab goes back to white before the caller highlights one pair, so the highlight
         ' must come after this call.
         GenTab.BackColor = Color.White
         Gen_Tab.BackColor = Color.White
         PersTab.BackColor = Color.White
         Pers_Tab.BackColor = Color.White
         ChatTab.BackColor = Color.White
         Chat_Tab.BackColor = Color.White
         ConnectionTab.BackColor = Color.White
         Connection_Tab.BackColor = Color.White
     End Sub
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' The settings are saved before CloseMe, which may dispose the form when animation is on.
        SaveHawkSettings()
        CloseMe()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        CloseMe()
    End Sub
    Private Sub ClosePict_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClosePict.Click
        CloseMe()
    End Sub
    Private Sub CloseMe()
        ' Close disposes the form and Dispose calls CloseMe again; by then the form is hidden.
        If Not Visible Then Exit Sub
        'Hide the form with animation
        If SettingsProvider.Current.Settings.GeneralSettings.ShowAnimation Then
            'Set the height and width amount minus the form height until it gets to 0
            Dim h, w As Integer
            ' Same rounding as when showing: 25 steps of 14 and 21 pixels take a 360 x 530 form
            ' down to 10 x 5, not to zero.
            h = (Me.Height / 25)
            w = (Me.Width / 25)
            Dim number_of_control As Integer = Me.Controls.Count

            ' A zero minimum size keeps the shrinking steps from being clamped by MinimumSize.
            Me.MinimumSize = New Size(0, 0)

            'Hide all the controls
            For i = 0 To number_of_control - 1
                Me.Controls(i).Hide()

            Next

            'Close the form with animation
            For d = 1 To 25
                Me.Height -= h
                Me.Width -= w
                Me.Refresh()
            Next

            'Display the back the controls
            For i = 0 To number_of_control - 1
                Me.Controls(i).Show()

            Next

            Hide()
            Close()
        Else

             'If animation if false at settings then close the form without the animation
            Me.Hide()
        End If

    End Sub

    Private Sub SetImageBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetImageBtn.Click

        Dim UserImageFile As String = Nothing

        OpenFileDialog1.InitialDirectory = "c:\"
        OpenFileDialog1.Filter = "Image Files(*.BMP;*.JPG;*.GIF;*.PNG)|*.BMP;*.JPG;*.GIF;*.PNG|All files (*.*)|*.*"
        OpenFileDialog1.RestoreDirectory = True

        'Show the dialog box
        If (OpenFileDialog1.ShowDialog() = DialogResult.OK) Then
            Try
                'Get the path of the file
                UserImageFile = OpenFileDialog1.FileName
                If UserImageFile IsNot Nothing Then
                    'Display the image
                    DisplayImage(UserImageFile)
                End If

            Catch Ex As Exception
                'Error if any exception
                HawkBox.MsgBox.HawkMsgBox("Cannot read file from disk. Original error: " & Ex.Message)
            End Try
        End If
    End Sub

    Private Sub DisplayImage(ByVal imagename As String)

        Dim finalimg As System.Drawing.Bitmap


        ' Throws if the file is not a readable image. SetImageBtn_Click catches this and shows the
        ' message.
        Dim UserImg As New System.Drawing.Bitmap(imagename)

        ' The picture is stretched to 96 x 96, the size of DisplayPictBox, without keeping the
        ' aspect ratio. For example, a 200 x 100 image is squeezed to 96 x 96.
        finalimg = New System.Drawing.Bitmap(96, 96)

        Dim g As Graphics = Graphics.FromImage(finalimg)
        ' White fill shows behind any transparent parts of the source image.
        g.Clear(Color.White)
        g.DrawImage(UserImg, 0, 0, 96, 96)

        g.Dispose()
        UserImg.Dispose()

        DisplayPictBox.Image = finalimg
        DisplayPictBox.Refresh()
    End Sub
    ''' <summary>
    ''' Save the image to disk
    ''' </summary>
    ''' <param name="finalimg"></param>
    ''' <remarks></remarks>
    Private Sub SaveImage(ByVal finalimg As Bitmap)
        'Get the application filepath than add profile folder
        ' Built with Path.Combine: Image.Save hands the path to libgdiplus, which MONO_IOMAP does
        ' not reach, so a backslash there names a file instead of a folder.
        Dim profilefolder As String = System.IO.Path.Combine(System.Environment.CurrentDirectory(), "Profile")
        'Check if the profile folder doesnt exists
        If Not System.IO.Directory.Exists(profilefolder) Then
            'Create the profile folder
            System.IO.Directory.CreateDirectory(profilefolder)
        End If

        'Save the image
        finalimg.Save(System.IO.Path.Combine(profilefolder, Hawk.Client.ClientValues.MySelf.UserName & ".jpg"), System.Drawing.Imaging.ImageFormat.Jpeg)
    End Sub

    Private Sub SetPathBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPathBtn.Click
        ' The current folder is preselected only when one is set. Cancelling the dialog leaves the
        ' text unchanged.
        If DownldFldrPathTxt.Text <> String.Empty Then
            FolderBrowserDialog1.SelectedPath = DownldFldrPathTxt.Text
        End If
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            DownldFldrPathTxt.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

#Region "Save/Load HawkSettings"
    Sub LoadHawkSettings()
        'Update the GUI From The settings
        GenSetting = SettingsProvider.Current.Settings.GeneralSettings
        PersSetting = SettingsProvider.Current.Settings.PersonalSettings
        ChatSetting = SettingsProvider.Current.Settings.ChatSettings
        ConnSetting = SettingsProvider.Current.Settings.ConnectionSettings
        'General
        StartupCheckbox.Checked = GenSetting.RunOnStartUp
        AnimationCheckbox.Checked = GenSetting.ShowAnimation
        ShowGenPopupCheckBox.Checked = GenSetting.ShowPopups
        GenAudioCheckBox.Checked = GenSetting.AudioAlerts
        StatusLogCheckBox.Checked = GenSetting.EnableStatusLogging
        DownldFldrPathTxt.Text = GenSetting.DownloadsFolder
        'Personal
        DisplayNametxt.Text = PersSetting.DisplayName
        DisplayPictBox.Image = PersSetting.DisplayImage
        'Chat
        HistCheckBox.Checked = ChatSetting.EnableLogging
        ChatPopCheckBox.Checked = ChatSetting.ShowPopups
        ChatAudioCheckBox.Checked = ChatSetting.AudioAlerts
        'Connection
        PresPorttxt.Text = ConnSetting.PresencePort
        ChatPorttxt.Text = ConnSetting.ChatPort
        ' The list only ever holds the saved bind address, so index 0 always exists after the Add.
        BindIPCmbo.Items.Clear()
        BindIPCmbo.Items.Add(ConnSetting.BindToIP)
        BindIPCmbo.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Only works after LoadHawkSettings has run, because GenSetting, PersSetting, ChatSetting and
    ''' ConnSetting are assigned only there. The Load handler calls it.
    ''' </summary>
    Private Sub SaveHawkSettings()
        'Save GUI Settings To Hawksettings
        'General
        GenSetting.RunOnStartUp = StartupCheckbox.Checked
        GenSetting.ShowAnimation = AnimationCheckbox.Checked
        GenSetting.ShowPopups = ShowGenPopupCheckBox.Checked
        GenSetting.AudioAlerts = GenAudioCheckBox.Checked
        GenSetting.EnableStatusLogging = StatusLogCheckBox.Checked
        GenSetting.DownloadsFolder = DownldFldrPathTxt.Text
        'Personal
        PersSetting.DisplayName = DisplayNametxt.Text
        ' The current user's display name and picture are updated here as well as the stored
        ' settings, so the change applies without a restart.
        Hawk.Client.ClientValues.MySelf.DisplayName = PersSetting.DisplayName
        PersSetting.DisplayImage = DisplayPictBox.Image
        Hawk.Client.ClientValues.MySelf.DisplayImage = PersSetting.DisplayImage
        'Display user name in the main form
        Mainfrm.HawkUserName.Text = PersSetting.DisplayName
        'Save Image
        SaveImage(DisplayPictBox.Image)
        'Chat
        ChatSetting.EnableLogging = HistCheckBox.Checked
        ChatSetting.ShowPopups = ChatPopCheckBox.Checked
        ChatSetting.AudioAlerts = ChatAudioCheckBox.Checked
        'Connection
        ConnSetting.PresencePort = CInt(PresPorttxt.Text)
        ConnSetting.ChatPort = CInt(ChatPorttxt.Text)
        BindIPCmbo.SelectedIndex = BindIPCmbo.SelectedIndex
        'Update the settings
        SettingsProvider.Current.Settings.GeneralSettings = GenSetting
        SettingsProvider.Current.Settings.PersonalSettings = PersSetting
        SettingsProvider.Current.Settings.ChatSettings = ChatSetting
        SettingsProvider.Current.Settings.ConnectionSettings = ConnSetting
        'Write them to the settings file
        SettingsProvider.Current.Save()
    End Sub
#End Region

End Class
