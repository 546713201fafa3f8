''' <summary>
''' The forms that are open, added by UI_Load and removed by UI_FormClosing.
''' </summary>
Module Collection

    Public Forms As New List(Of Form)

End Module
