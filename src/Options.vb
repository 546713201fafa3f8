''' <summary>
''' The options window, opened from the tool bar and the Tools menu.
''' </summary>
Public Class Options
    Inherits PlainWindow

    Public Sub New()
        MyBase.New("Options", "Close")
    End Sub

End Class
