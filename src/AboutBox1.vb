''' <summary>
''' Shows the program's title, version, copyright and description from My.Application.Info.
''' </summary>
Public Class AboutBox1
    Inherits PlainWindow

    Public Sub New()
        MyBase.New("About " & My.Application.Info.Title, "OK")
        Dim info = My.Application.Info
        Controls.Add(New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(8), .Text = info.Title & vbCrLf & _
            "Version " & info.Version.ToString & vbCrLf & info.Copyright & vbCrLf & vbCrLf & info.Description})
        ClientSize = New Size(360, 160)
        FormBorderStyle = FormBorderStyle.FixedDialog
    End Sub

End Class
