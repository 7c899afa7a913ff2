''' <summary>
''' The main window: the sidebar of copied entries, the view of the selected one and its tools.
''' The timer watches the clipboard; a text or image that differs from the last one seen becomes
''' a new entry.
''' </summary>
Public Class UI
    Private last_text As String
    Private last_image As String

    Private Sub tmrClipboard_Tick(sender As Object, e As EventArgs) Handles tmrClipboard.Tick
        Try
            If Clipboard.ContainsText() Then
                Dim text As String = Clipboard.GetText()
                If text <> last_text Then
                    last_text = text
                    add_item(New ClipboardItem(text))
                End If
            ElseIf Clipboard.ContainsImage() Then
                ' Under Mono ContainsImage can answer True while GetImage gives Nothing.
                Dim image As Image = Clipboard.GetImage()
                If image IsNot Nothing AndAlso image_key(image) <> last_image Then
                    last_image = image_key(image)
                    add_item(New ClipboardItem(image))
                End If
            End If
        Catch ex As Exception
            ' Data that can't be read from the clipboard adds no entry.
        End Try
    End Sub

    ''' <summary>
    ''' Appends an entry below the others, stacked as ClipboardItem.close_me re-stacks them.
    ''' </summary>
    Public Sub add_item(item As ClipboardItem)
        item.Left = 10
        item.Top = (pnlSidebar.Controls.Count * 54) + 10
        item.Width = pnlSidebar.Width - 28
        pnlSidebar.Controls.Add(item)
    End Sub

    ' Images are compared by content, as PNG bytes.
    Private Function image_key(image As Image) As String
        Using stream As New IO.MemoryStream()
            image.Save(stream, Imaging.ImageFormat.Png)
            Return Convert.ToBase64String(stream.ToArray())
        End Using
    End Function

    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click
        ' The entry copied back is the last one seen, so it is not added again.
        For Each item As ClipboardItem In pnlSidebar.Controls
            If item.active And item.type = "text" Then
                last_text = item.the_text
                Clipboard.SetText(item.the_text)
            ElseIf item.active And item.type = "image" Then
                last_image = image_key(item.the_image)
                Clipboard.SetImage(item.the_image)
            End If
        Next
    End Sub

    Private Sub SearchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchToolStripMenuItem.Click
        frmSearch.ShowDialog()
    End Sub

    Public Sub show_alert(text As String)
        Using alert As New frmAlert(text)
            alert.ShowDialog()
        End Using
    End Sub
End Class
