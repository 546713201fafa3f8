''' <summary>
''' The frame that the user places over the area of the screen to capture. UI copies the screen
''' under its Location, Width and Height.
''' </summary>
Public Class Snapshot
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Snapshot - place this frame over the area to capture, then click Take Snapshot again"
        Size = New Size(400, 300)
        Opacity = 0.5
        TopMost = True
        ShowInTaskbar = False
    End Sub

End Class
