''' <summary>
''' A window with its title and a button at the bottom that closes it; Options, Feedback and
''' AboutBox1 are built on it.
''' </summary>
Public MustInherit Class PlainWindow
    Inherits System.Windows.Forms.Form

    Friend WithEvents CloseButton As New Button With {.Dock = DockStyle.Bottom}

    Protected Sub New(ByVal title As String, ByVal buttonText As String)
        Text = title
        CloseButton.Text = buttonText
        Controls.Add(CloseButton)
        AcceptButton = CloseButton
        StartPosition = FormStartPosition.CenterScreen
        TopMost = True
    End Sub

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub

End Class
