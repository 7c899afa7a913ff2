''' <summary>
''' A sidebar entry holding one copied text or image, shown with an icon, a short title and a
''' size-and-time line. Selecting an entry marks it active, clears the other entries' highlight and
''' shows its content with pnlTools in UI.pnlContent. The entry selects itself when it is the
''' sidebar's only control. Hover colours respect both the active flag and found_in_search, which
''' frmSearch sets. Closing removes the entry, restacks the rest and disposes it.
''' </summary>
Public Class ClipboardItem
    Public type As String
    Public the_text As String
    Public the_image As Image
    ''' <summary>
    ''' click_event clears this flag on every other entry before setting it here, and the Delete key
    ''' acts only while it is set.
    ''' </summary>
    Public active As Boolean = False
    Public found_in_search As Boolean = False
    Private inactive_color As Color = Color.Black
    Private active_color As Color = Color.DodgerBlue
    Public Sub New(ByVal text As String)
        InitializeComponent()

        '' Is text
        type = "text"
        picType.Image = My.Resources.text

        '' Setup title text
        Dim t As String = text.TrimStart()
        t = t.Split(Environment.NewLine)(0)
        ' A first line of 30 characters becomes its first 21 characters plus "[...]"; lines of up
        ' to 26 characters are shown whole.
        If t.Length > 26 Then
            lblTitle.Text = t.Substring(0, 21) + "[...]"
        Else
            lblTitle.Text = t
        End If
        lblMeta.Text = text.Length.ToString() + " Characters copied " + TimeOfDay.TimeOfDay.ToString()
        '' Setup detail text
        the_text = text
    End Sub
    Public Sub New(ByVal image As Image)
        InitializeComponent()

        '' Is image
        type = "image"
        picType.Image = My.Resources.image
        '' Setup Text
        lblTitle.Text = image.Width.ToString + "x" + image.Height.ToString + " Image"
        lblMeta.Text = "Copied " + TimeOfDay.TimeOfDay.ToString()
        '' Setup detail
        the_image = image
    End Sub

    Private Sub ClipboardItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When this entry is the sidebar's only control, it selects itself so its content is shown
        ' without a click.
        If UI.pnlSidebar.Controls.Count = 1 Then
            mouse_click(sender, e)
        End If
    End Sub

    Private Sub mouse_click(sender As Object, e As EventArgs) Handles Me.MouseClick, lblTitle.Click, lblMeta.MouseClick, picType.MouseClick
        click_event()
        ' A click on a label or icon doesn't focus the entry, and ClipboardItem_KeyDown needs the focus.
        Focus()
    End Sub

    Public Sub click_event()
        '' Reset color everywhere else
        For Each item As ClipboardItem In UI.pnlSidebar.Controls
            If item.active Then
                item.active = False
                item.BackColor = inactive_color
            End If
        Next
        '' Set self active and color
        active = True
        BackColor = active_color
        '' Clear view and tools
        UI.pnlContent.Controls.Clear()
        UI.pnlTools.Visible = False
        '' Update view and tools
        If type = "text" Then
            UI.lbl.Text = the_text
            UI.lbl.Multiline = True
            UI.lbl.BorderStyle = BorderStyle.None
            UI.lbl.ContextMenu = New ContextMenu()
            UI.lbl.Dock = DockStyle.Fill
            UI.lbl.ScrollBars = ScrollBars.Both
            UI.pnlTools.Visible = True
            ' pnlTools is moved inside the text box so it sits over the shown content; for images
            ' the same panel is moved into the picture box instead.
            UI.lbl.Controls.Add(UI.pnlTools)
            UI.pnlContent.Controls.Add(UI.lbl)
        ElseIf type = "image" Then
            ' An image larger than the content panel in either dimension is zoomed to fit, e.g.
            ' 1920x1080 in an 800x600 panel; a 300x200 image stays at natural size, centered.
            If the_image.Width > UI.pnlContent.Width Or the_image.Height > UI.pnlContent.Height Then
                UI.pic.BackgroundImageLayout = ImageLayout.Zoom
            Else
                UI.pic.BackgroundImageLayout = ImageLayout.Center
            End If
            UI.pic.BackgroundImage = the_image
            UI.pic.Dock = DockStyle.Fill
            UI.pnlTools.Visible = True
            UI.pic.Controls.Add(UI.pnlTools)
            UI.pnlContent.Controls.Add(UI.pic)
        End If
    End Sub

    Private Sub mouse_enter(sender As Object, e As EventArgs) Handles Me.MouseEnter, lblMeta.MouseEnter, lblTitle.MouseEnter, picType.MouseEnter
        ' Entries highlighted by a search keep their search colour on hover.
        If Not found_in_search Then
            BackColor = active_color
        End If
    End Sub

    Private Sub mouse_leave(sender As Object, e As EventArgs) Handles Me.MouseLeave, lblMeta.MouseLeave, lblTitle.MouseLeave, picType.MouseLeave
        ' The hover colour is undone only for entries that are neither selected nor marked by a
        ' search.
        If Not active And Not found_in_search Then
            BackColor = inactive_color
        End If
    End Sub
    Private Sub ClipboardItem_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Delete removes the entry only while it is the selected one; Ctrl+F opens search from any
        ' focused entry.
        If e.KeyCode = Keys.Delete And active Then
            close_me()
        End If
        If e.KeyCode = Keys.F AndAlso e.Control Then
            UI.SearchToolStripMenuItem.PerformClick()
        End If
    End Sub
    Public Sub close_me()
        ' Any exception here is caught and ignored, leaving the sidebar as it stood at that point.
        Try
            UI.pnlSidebar.Controls.Remove(Me)
            Dim collection As New List(Of ClipboardItem)
            ' The remaining entries are collected, the sidebar emptied and each re-added with Top
            ' = count*54 + 10, so they sit at 10, 64, 118 and so on, closing the gap.
            For Each c As ClipboardItem In UI.pnlSidebar.Controls
                collection.Add(c)
            Next
            UI.pnlSidebar.Controls.Clear()
            For Each c As ClipboardItem In collection
                If UI.pnlSidebar.Controls.Count = 0 Then
                    c.Top = 10
                Else
                    c.Top = (UI.pnlSidebar.Controls.Count * 54) + 10
                End If
                c.Left = 10
                c.Width = UI.pnlSidebar.Width - 28
                UI.pnlSidebar.Controls.Add(c)
            Next
            MyBase.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picClose_Click(sender As Object, e As EventArgs) Handles picClose.Click
        close_me()
    End Sub

    Private Sub picClose_MouseEnter(sender As Object, e As EventArgs) Handles picClose.MouseEnter
        picClose.Image = My.Resources.closebright
    End Sub

    Private Sub picClose_MouseLeave(sender As Object, e As EventArgs) Handles picClose.MouseLeave
        picClose.Image = My.Resources.closedark
    End Sub
End Class
