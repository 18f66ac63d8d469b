' A form that shows history in two grids, one for status and one for conversations, each bound to
' a data set from a single DataRepository. The tab handlers switch which grid is visible. Each
' paint clips the form to a shape with one bevelled corner. The form can be dragged by its body or
' its title, and its buttons minimize or hide it instead of closing it.
Imports Hawk.History
Public Class Historyfrm

#Region "Fields"
    Private History As New DataRepository
#End Region

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Dim GP As Drawing2D.GraphicsPath = New Drawing2D.GraphicsPath()
        ' Points (0,12) and (12,0) cut a 12-pixel diagonal off the top-left corner. Point (0,
        ' Height-12) lies on the straight left edge, so no other corner is cut.
        Dim Newpoints(5) As Point
        Newpoints(0) = New Point(0, 12)
        Newpoints(1) = New Point(12, 0)
        Newpoints(2) = New Point(Me.Width, 0)
        Newpoints(3) = New Point(Me.Width, Me.Height)
        Newpoints(4) = New Point(0, Me.Height)
        Newpoints(5) = New Point(0, Me.Height - 12)
        GP.AddPolygon(Newpoints)

        ' The region is rebuilt from the current Width and Height on every paint, so it follows
        ' resizing.
        Me.Region = New Region(GP)
        GP.Dispose()
    End Sub


    Private Sub Historyfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#Region " Moving form"

    Private mouseOffset As Point

    Private Sub HawkHistory_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove, HawkTitle.MouseMove
        If e.Button = MouseButtons.Left Then
            Dim mousePos As Point = Control.MousePosition
            ' For example, a grab 10,8 inside the form gives an offset of (-10,-8), so a cursor at
            ' (300,200) puts the form at (290,192).
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Me.Location = mousePos
        End If
    End Sub

    Private Sub HawkHistory_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown, HawkTitle.MouseDown
        If e.Button = MouseButtons.Left Then
            ' The offset is from the cursor to the form's corner, so MouseMove can add it to the
            ' cursor position. This keeps the grabbed point under the cursor.
            mouseOffset = New Point(Left - MousePosition.X, Top - MousePosition.Y)
        End If
    End Sub
#End Region

    Private Sub StatusTab_Click(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles StatusTab.Click, Status_Tab.Click
        ChatHistTab.BackColor = Color.White
        ChatHist_Tab.BackColor = Color.White
        StatusTab.BackColor = Color.PaleTurquoise
        Status_Tab.BackColor = Color.PaleTurquoise
        DataGridView2.Hide()
        ' The data source is set again on each click, and the other grid is hidden so that only
        ' one grid shows.
        DataGridView1.DataSource = History.StatusDataSet
        DataGridView1.Show()
    End Sub

    Private Sub ChatHistTab_Click(ByVal sender As System.Object, _
                         ByVal e As System.EventArgs) Handles ChatHistTab.Click, ChatHist_Tab.Click
        StatusTab.BackColor = Color.White
        Status_Tab.BackColor = Color.White
        ChatHistTab.BackColor = Color.PaleTurquoise
        ChatHist_Tab.BackColor = Color.PaleTurquoise
        DataGridView1.Hide()
        DataGridView2.DataSource = History.ConversationDataSet
        DataGridView2.Show()
    End Sub

    Private Sub MinChat_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) Handles MinChat.Click
        Me.WindowState = FormWindowState.Minimized

    End Sub
    Private Sub CloseChat_Click(ByVal sender As System.Object, _
                     ByVal e As System.EventArgs) Handles CloseChat.Click
        ' Hiding keeps this instance and its repository for later reuse.
        Me.Hide()

    End Sub

End Class
