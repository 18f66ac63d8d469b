''' <summary>
''' Builds a chat transcript. Each AddChatText call wraps one message in a padded panel that holds a
''' borderless, read-only RichTextBox, with the sender's name in bold on the first line, and sizes
''' the panel to the measured text before adding it to ChatTextPanel. A hidden timestamp label sits
''' in each panel and is reached through the text box's Tag, so shared mouse handlers can show and
''' hide it. SetupAnchors and the Layout handler set the first panel's width to the container's
''' width minus the vertical scroll bar and anchor later panels left and right.
''' </summary>
Public Class ChatTextControl
    Private gfx As Graphics
    Private s As SizeF
    Dim chtbox As RichTextBox
    Dim Date_time As Label
    Dim lines As Integer
    Dim myFont As Font
    Public Sub AddChatText(ByVal SenderName As String, ByVal chtmsg As String)

        Dim MyPanel As Panel = New Panel()
        Dim textname As String = SenderName + " :"
        chtbox = New RichTextBox

        myFont = New Drawing.Font("Verdana", 8, FontStyle.Bold)

        chtbox.Font = New Drawing.Font("Verdana", 8, FontStyle.Regular)
        chtbox.ForeColor = Color.Teal
        ' Mono drops a RichTextBox's bold and colour when its handle is made, and makes it anew
        ' when the border changes, so both come before the text.
        chtbox.BorderStyle = BorderStyle.None
        chtbox.CreateControl()
        chtbox.AppendText(textname & vbNewLine)
        ' The selection covers the name and " :" but stops before the line break, so only the
        ' header line gets the bold font.
        chtbox.Select(0, textname.Length)
        chtbox.SelectionFont = myFont
        chtbox.AppendText(chtmsg)

        If (chtmsg = "Buzz") Then
            ' RichTextBox keeps the line break as one character, so the body starts at
            ' textname.Length + 1. For sender "Ann", "Ann :" is 5 long, so characters 6 to 9, the
            ' word Buzz, turn red.
            chtbox.Select(textname.Length + 1, 4)
            chtbox.SelectionColor = Color.Red
        End If

        ' The new panel is added before SetupAnchors runs, so the loop also anchors it.
        ChatTextPanel.Controls.Add(MyPanel)

        SetupAnchors()

        MyPanel.Controls.Add(chtbox)
        MyPanel.Padding = New Padding(10, 5, 10, 5)
        MyPanel.BackColor = Color.LightCyan

        chtbox.Dock = DockStyle.Fill
        chtbox.BackColor = Color.LightCyan
        chtbox.ScrollBars = RichTextBoxScrollBars.None
        chtbox.ReadOnly = True
        ' The line count adds one pixel per line to the measured height.
        lines = chtbox.Lines.Length
        gfx = chtbox.CreateGraphics

        ' Passing the box width as the layout width makes MeasureString wrap long messages, so the
        ' measured height grows with wrapped lines.
        s = gfx.MeasureString(chtbox.Text, chtbox.Font, chtbox.Width)

        gfx.Dispose()

        ' For example, 2 lines measuring 26.4 give 26.4 + 2 + 10 = 38.4. Stored as an integer
        ' height, that is 38, which the check below raises to 50.
        MyPanel.Height = s.Height + lines + 10

        If MyPanel.Height < 50 Then
            MyPanel.Height = 50
        End If

        Date_time = New Label
        Date_time.AutoSize = False
        ' Assigning DateTime.Now to Text converts it with the current culture's date and time
        ' format.
        Date_time.Text = DateTime.Now
        Date_time.TextAlign = ContentAlignment.MiddleCenter
        Date_time.BackColor = Color.LightCyan
        gfx = Date_time.CreateGraphics

        s = gfx.MeasureString(Date_time.Text, Date_time.Font)
        gfx.Dispose()

        Date_time.Width = s.Width
        ' The label is placed 5 pixels in from the panel's right and top edges, using the panel's
        ' width at this moment.
        Date_time.Location = New Point(MyPanel.Width - Date_time.Width - 5, 5)
        MyPanel.Controls.Add(Date_time)

        ' The Tag ties each text box to its own label, because ShowDateTime and HideDateTime are
        ' shared by all messages and only get the sender.
        chtbox.Tag = Date_time

        Date_time.BringToFront()
        Date_time.Hide()

        ChatTextPanel.ScrollControlIntoView(MyPanel)

        AddHandler chtbox.MouseEnter, AddressOf ShowDateTime
        AddHandler chtbox.MouseLeave, AddressOf HideDateTime
        AddHandler chtbox.Click, AddressOf HideTxtCaret


    End Sub

    Private Sub SetupAnchors()
        If ChatTextPanel.Controls.Count > 0 Then
            Dim c As Control
            For t As Integer = 0 To ChatTextPanel.Controls.Count - 1
                c = ChatTextPanel.Controls(t)
                If t = 0 Then
                    c.Anchor = AnchorStyles.Left Or AnchorStyles.Top
                    c.Width = ChatTextPanel.Width - SystemInformation.VerticalScrollBarWidth - 6
                Else
                    c.Anchor = AnchorStyles.Right Or AnchorStyles.Left
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' This runs on every layout pass of the container, so resizing the window keeps the first
    ''' panel as wide as the visible area.
    ''' </summary>
    Private Sub ChatTextPanel_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles ChatTextPanel.Layout
        If ChatTextPanel.Controls.Count <> 0 Then
            ChatTextPanel.Controls(0).Width = ChatTextPanel.Size.Width - SystemInformation.VerticalScrollBarWidth - 6
        End If
    End Sub

    Private Sub ShowDateTime(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf sender Is RichTextBox Then
            Dim rtb As RichTextBox = DirectCast(sender, RichTextBox)
            If TypeOf rtb.Tag Is Label Then
                Dim dtlabel As Label = TryCast(rtb.Tag, Label)
                dtlabel.Show()
                dtlabel.BringToFront()
            End If
        End If

        HideCaret(False)
    End Sub

    Private Sub HideDateTime(ByVal sender As Object, ByVal e As EventArgs)
        ' This handler is attached only to text boxes created in AddChatText, so the sender is
        ' always a RichTextBox here.
        Dim rtb As RichTextBox = DirectCast(sender, RichTextBox)
        If TypeOf rtb.Tag Is Label Then
            Dim dtlabel As Label = TryCast(rtb.Tag, Label)
            dtlabel.Hide()
        End If

    End Sub

    Private Sub HideTxtCaret(ByVal sender As Object, ByVal e As EventArgs)
        HideCaret(False)
    End Sub

    Private Declare Function HideCaret Lib "user32.dll" (ByVal hWnd As Boolean) As Boolean

End Class
