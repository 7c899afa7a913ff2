''' <summary>
''' The jobs of shared/JOBS.md, run through the program's own forms and their default instances.
''' </summary>
Public Class UITests
    Implements IDisposable

    ' The main window shown as the program shows it; its clipboard timer waits for the tests that use it.
    Private Function StartUI() As UI
        ' The default instance is the same form that program start creates (the first test checks
        ' this), and its timer is stopped before Show so nothing already on the clipboard becomes
        ' an entry; capture tests turn it on themselves.
        Dim window As UI = My.Forms.UI
        window.tmrClipboard.Enabled = False
        window.Show()
        Return window
    End Function

    ''' <summary>
    ''' xUnit disposes the test object after each test, and clearing the default instances makes the
    ''' next test's My.Forms access build fresh forms with an empty sidebar.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        My.Forms.UI = Nothing
        My.Forms.frmSearch = Nothing
    End Sub

    ' Lets the window's timers and messages run for the given time.
    Private Sub Pump(milliseconds As Integer)
        Dim clock As Stopwatch = Stopwatch.StartNew()
        While clock.ElapsedMilliseconds < milliseconds
            ' DoEvents runs the queued messages on this thread, timer ticks included, so
            ' tmrClipboard fires while the test waits; the short sleep keeps the loop from
            ' spinning flat out.
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ' Runs show, which opens a dialog of type T, and hands the open dialog to reply; false when none opened.
    Private Function Answer(Of T As Form)(show As Action, reply As Action(Of T)) As Boolean
        ' show blocks while the modal dialog runs its own message loop, and this Windows Forms
        ' timer still ticks inside that loop, so reply runs while show is waiting; reply must
        ' close the dialog or show never returns.
        Dim seen As Boolean = False
        Using watch As New Timer With {.Interval = 50}
            AddHandler watch.Tick,
                Sub()
                    ' Only a shown form counts, so a form that stays listed in OpenForms while
                    ' hidden is not answered.
                    Dim dialog As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
                    If dialog IsNot Nothing Then
                        ' The timer stops before reply, so reply runs only once, even when reply
                        ' opens a nested dialog of its own, as in the search test.
                        watch.Stop()
                        seen = True
                        reply(dialog)
                    End If
                End Sub
            watch.Start()
            show()
        End Using
        Return seen
    End Function

    ' Raises an event on a control as the mouse or keyboard raises it, through its On method.
    Private Sub Raise(control As Control, method As String, args As EventArgs)
        ' The On methods are Protected on Control, hence reflection; Invoke dispatches virtually,
        ' so overrides and the handlers wired with Handles run as for real input.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {args})
    End Sub

    ' The control that has the focus, which a key press goes to.
    Private Function FocusedIn(parent As Control) As Control
        ' Depth first, returning the first focused control found, or Nothing when no control in
        ' the tree has the focus.
        If parent.Focused Then Return parent
        Return parent.Controls.OfType(Of Control).Select(Function(c) FocusedIn(c)).FirstOrDefault(Function(c) c IsNot Nothing)
    End Function

    ' Reads an alert's message and closes it with Okay.
    Private Function ReadAndOkay(alert As frmAlert) As String
        ' The text is read before Okay, because Okay closes the alert and show_alert's Using then
        ' disposes it.
        Dim message As String = alert.lblText.Text
        alert.btnOkay.PerformClick()
        Return message
    End Function

    <Fact>
    Public Sub Start_OpensMainWindowWithSidebarViewAndSearchMenu()
        Dim app As ApplicationServices.WindowsFormsApplicationBase = My.Application
        Dim framework As Type = GetType(ApplicationServices.WindowsFormsApplicationBase)
        ' OnCreateMainForm is what program start calls to pick the main form; invoking it directly
        ' runs that step without Application.Run, and MainForm is only reachable through
        ' reflection as it is not public.
        framework.GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim main As UI = framework.GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
        Assert.Same(My.Forms.UI, main)
        main.Show()
        Assert.True(main.pnlSidebar.Visible And main.pnlContent.Visible And main.SearchToolStripMenuItem.Visible)
        Assert.Equal("Search", main.SearchToolStripMenuItem.Text)
    End Sub

    <Fact>
    Public Sub CaptureText_TimerAddsCopiedTextOnce()
        Dim window As UI = StartUI()
        Clipboard.SetText("Captured" & Environment.NewLine & "text")
        window.tmrClipboard.Enabled = True
        Pump(1500)
        Dim item As ClipboardItem = Assert.Single(window.pnlSidebar.Controls.OfType(Of ClipboardItem))
        Assert.Equal("Captured", item.lblTitle.Text)
        ' The count includes the line break: 8 for "Captured", plus NewLine.Length (2 on Windows),
        ' plus 4 for "text", giving 14.
        Assert.StartsWith((8 + Environment.NewLine.Length + 4).ToString() + " Characters copied ", item.lblMeta.Text)
        ' The first entry: Controls.Count is 0, so Top = 0 * 54 + 10 = 10 and Left is 10.
        Assert.Equal(New Point(10, 10), item.Location)
        Assert.True(item.active)
        Assert.Equal(item.the_text, window.lbl.Text)
    End Sub

    <Fact>
    Public Sub CaptureImage_AppendsImageEntryBelowTheOthers()
        Dim window As UI = StartUI()
        window.add_item(New ClipboardItem("text"))
        window.add_item(New ClipboardItem(New Bitmap(40, 30)))
        Dim item As ClipboardItem = window.pnlSidebar.Controls(1)
        Assert.Equal("40x30 Image", item.lblTitle.Text)
        Assert.StartsWith("Copied ", item.lblMeta.Text)
        ' The second entry gets Top = 1 * 54 + 10 = 64; its height of 54 equals the stacking step,
        ' so entries sit edge to edge.
        Assert.Equal(New Rectangle(10, 64, window.pnlSidebar.Width - 28, 54), item.Bounds)
    End Sub

    <Fact>
    Public Sub View_ShowsTextOrZoomedOrCenteredImageOfTheClickedEntry()
        Dim window As UI = StartUI()
        Dim text As New ClipboardItem("some text")
        ' One pixel wider than the view, so this image should be zoomed, while the 10 by 10 one
        ' should be centered.
        Dim large As New ClipboardItem(New Bitmap(window.pnlContent.Width + 1, 10))
        Dim small As New ClipboardItem(New Bitmap(10, 10))
        For Each item As ClipboardItem In {text, large, small}
            window.add_item(item)
        Next
        ' A click on a child label selects the entry just as a click on the entry does.
        Raise(text.lblMeta, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal("some text", window.lbl.Text)
        Assert.Same(window.lbl, Assert.Single(window.pnlContent.Controls.OfType(Of Control)))
        Assert.Same(window.lbl, window.pnlTools.Parent)
        Assert.Empty(window.lbl.ContextMenu.MenuItems)
        large.click_event()
        ' Selecting an entry turns the previously selected one back to black.
        Assert.Equal({Color.Black, Color.DodgerBlue}, {text.BackColor, large.BackColor})
        Assert.Same(window.pic, Assert.Single(window.pnlContent.Controls.OfType(Of Control)))
        Assert.Equal(ImageLayout.Zoom, window.pic.BackgroundImageLayout)
        small.click_event()
        Assert.Equal(ImageLayout.Center, window.pic.BackgroundImageLayout)
        Assert.Same(small.the_image, window.pic.BackgroundImage)
    End Sub

    <Fact>
    Public Sub Delete_RemovesEntryAndMovesTheRestUp()
        Dim window As UI = StartUI()
        Dim items As ClipboardItem() = {New ClipboardItem("a"), New ClipboardItem("b"), New ClipboardItem("c"), New ClipboardItem("d")}
        For Each item As ClipboardItem In items
            window.add_item(item)
        Next
        items(1).close_me()
        Assert.Equal({items(0), items(2), items(3)}, window.pnlSidebar.Controls.OfType(Of ClipboardItem))
        ' After "b" is closed, the remaining entries are re-stacked at 10 + 54 * k for k = 0, 1,
        ' 2.
        Assert.Equal({10, 64, 118}, window.pnlSidebar.Controls.OfType(Of ClipboardItem).Select(Function(c) c.Top))
    End Sub

    <Fact>
    Public Sub Keys_ClickedEntryTakesDeleteAndCtrlF()
        Dim window As UI = StartUI()
        Dim first As New ClipboardItem("one"), second As New ClipboardItem("two")
        window.add_item(first)
        window.add_item(second)
        Raise(second.lblTitle, "OnClick", EventArgs.Empty)
        ' Clicking the title leaves the focus inside the entry, so Delete removes the entry that
        ' was clicked, "two", not the first.
        Raise(FocusedIn(window), "OnKeyDown", New KeyEventArgs(Keys.Delete))
        Assert.Equal({first}, window.pnlSidebar.Controls.OfType(Of ClipboardItem))
        Raise(first.picType, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Dim ctrlF As New KeyEventArgs(Keys.Control Or Keys.F)
        ' Ctrl+F opens the search modally, and Answer cancels it so the test can go on.
        Assert.True(Answer(Of frmSearch)(Sub() Raise(FocusedIn(window), "OnKeyDown", ctrlF), Sub(search) search.btnCancel.PerformClick()))
    End Sub

    <Fact>
    Public Sub Search_MarksMatchesGoldOrAlertsWhenNoneMatch()
        Dim window As UI = StartUI()
        Dim hit As New ClipboardItem("Hello World"), miss As New ClipboardItem("other")
        window.add_item(hit)
        window.add_item(miss)
        window.add_item(New ClipboardItem(New Bitmap(5, 5)))
        Dim message As String = Nothing
        Assert.True(Answer(Of frmSearch)(Sub() window.SearchToolStripMenuItem.PerformClick(),
            Sub(search)
                ' Search starts disabled while the search box is empty.
                Assert.False(search.btnSearch.Enabled)
                search.txtSearch.Text = "absent"
                ' The alert opens modally from inside the search dialog; the outer timer has
                ' already stopped, so a second Answer is needed to close it.
                Answer(Of frmAlert)(Sub() search.btnSearch.PerformClick(), Sub(alert) message = ReadAndOkay(alert))
                ' Upper case "WORLD" is expected to match "Hello World", so matching ignores case.
                search.txtSearch.Text = "WORLD"
                search.btnSearch.PerformClick()
            End Sub))
        Assert.Equal("No matches found.", message)
        Assert.False(My.Forms.frmSearch.Visible)
        Assert.Equal({Color.DarkGoldenrod, Color.Black}, {hit.BackColor, miss.BackColor})
    End Sub

    <Fact>
    Public Sub Alert_ShowsMessageUntilOkay()
        Dim window As UI = StartUI()
        Dim message As String = Nothing
        ' show_alert does not return until Okay closes the alert.
        Assert.True(Answer(Of frmAlert)(Sub() window.show_alert("Saved."), Sub(alert) message = ReadAndOkay(alert)))
        Assert.Equal("Saved.", message)
    End Sub

    <Fact>
    Public Sub CopyBack_PutsSelectedEntryOnClipboardWithoutAddingItAgain()
        Dim window As UI = StartUI()
        Clipboard.SetText("first")
        window.tmrClipboard.Enabled = True
        ' The timer captures "first", so it becomes the last text seen.
        Pump(1000)
        Dim second As New ClipboardItem("second")
        window.add_item(second)
        second.click_event()
        ' btnCopy records "second" as the last text seen before putting it on the clipboard, so
        ' the next tick finds no change and the count stays at 2.
        window.btnCopy.PerformClick()
        Pump(1000)
        Assert.Equal("second", Clipboard.GetText())
        Assert.Equal(2, window.pnlSidebar.Controls.Count)
    End Sub

    <Fact>
    Public Sub Title_ShowsFirstLineCutTo21CharactersWhenOver26()
        ' Leading spaces are dropped and only the first line becomes the title.
        Assert.Equal("first", New ClipboardItem("  first" & Environment.NewLine & "second").lblTitle.Text)
        Assert.Equal(New String("a"c, 26), New ClipboardItem(New String("a"c, 26)).lblTitle.Text)
        ' 26 characters stay whole, while 27 are cut to 21 followed by "[...]".
        Assert.Equal(New String("a"c, 21) & "[...]", New ClipboardItem(New String("a"c, 27)).lblTitle.Text)
    End Sub
End Class
