''' <summary>
''' A message window: TextBox1 holds the message, Button1 and Button2 answer it and Button3 closes
''' it. UI shows only Button3, captioned "OK", when it uses this as a message box.
''' </summary>
Public Class CustomDialog
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As New TextBox With {.Multiline = True, .ReadOnly = True, .Location = New Point(12, 12), .Size = New Size(360, 90), .TabStop = False}
    Friend WithEvents Button1 As New Button With {.Text = "Yes", .Location = New Point(135, 112)}
    Friend WithEvents Button2 As New Button With {.Text = "No", .Location = New Point(216, 112)}
    Friend WithEvents Button3 As New Button With {.Text = "Cancel", .Location = New Point(297, 112)}

    Public Sub New()
        Text = "Clip Notes"
        ClientSize = New Size(384, 147)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        TopMost = True
        Controls.AddRange(New Control() {TextBox1, Button1, Button2, Button3})
    End Sub

    Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Close()
    End Sub

End Class
