''' <summary>
''' Searches text entries in UI.pnlSidebar case-insensitively and highlights the matches. Each
''' search first resets every entry to black, then gives matching text entries found_in_search and a
''' goldenrod colour, which ClipboardItem's hover handlers leave untouched.
''' </summary>
Public Class frmSearch
    Private Sub frmSearch_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        '' Give focus to text box
        txtSearch.Focus()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            Dim found As Boolean = False
            '' Reset all
            For Each item As ClipboardItem In UI.pnlSidebar.Controls
                item.BackColor = Color.Black
                If item.type = "text" Then
                    ' Both sides are lowercased, so "Hello" matches a search for "HELLO"; image
                    ' entries are never matched.
                    Dim searchtext As String = item.the_text.ToLower
                    Dim searchfor As String = txtSearch.Text.ToLower
                    ' Perform Search
                    If searchtext.Contains(searchfor) Then
                        item.found_in_search = True
                        item.BackColor = Color.DarkGoldenrod
                        found = True
                    End If
                End If
            Next
            '' Close self
            txtSearch.Text = ""
            ' The form closes only when something matched; otherwise it stays open for another
            ' query.
            If found Then
                Me.Close()
            Else
                '' No matches found, alert the user.
                UI.show_alert("No matches found.")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        txtSearch.Text = ""
        Me.Close()
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' An empty query can't be started from the button.
        If txtSearch.Text.Length > 0 Then
            btnSearch.Enabled = True
        Else
            btnSearch.Enabled = False
        End If
    End Sub

    Private Sub frmSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
