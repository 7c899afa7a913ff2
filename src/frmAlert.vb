''' <summary>
''' A plain message dialog showing the given text, closed by its Okay button.
''' </summary>
Public Class frmAlert
    Public Sub New(text As String)
        SetStyle(ControlStyles.ResizeRedraw, True)
        InitializeComponent()
        DoubleBuffered = True
        lblText.Text = text
    End Sub
    Private Sub btnOkay_Click(sender As Object, e As EventArgs) Handles btnOkay.Click
        Me.Close()
    End Sub
End Class
