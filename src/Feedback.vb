''' <summary>
''' The feedback window, opened from the Help menu.
''' </summary>
Public Class Feedback
    Inherits PlainWindow

    Public Sub New()
        MyBase.New("Submit Feedback", "Close")
    End Sub

End Class
