' Stand-in for the outside RichTextBoxPrintCtrl control: a RichTextBox that prints a range of its
' text onto a page, in the control's font.

Namespace RichTextBoxPrintCtrl

    Public Class RichTextBoxPrintCtrl
        Inherits RichTextBox

        ''' <summary>
        ''' Saves the note as rich text whatever the file's extension, as the control does on Windows.
        ''' </summary>
        Public Overloads Sub SaveFile(ByVal path As String)
            MyBase.SaveFile(path, RichTextBoxStreamType.RichText)
        End Sub

        ''' <summary>
        ''' Lays out the characters from charFrom up to charTo inside e.MarginBounds, draws those
        ''' that fit and returns the index of the first character that did not fit.
        ''' </summary>
        Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As PrintPageEventArgs) As Integer
            Dim pageText As String = Text.Substring(charFrom, charTo - charFrom)
            Dim fitted, lines As Integer
            Using format As New StringFormat(StringFormatFlags.LineLimit)
                e.Graphics.MeasureString(pageText, Font, e.MarginBounds.Size, format, fitted, lines)
                e.Graphics.DrawString(pageText.Substring(0, fitted), Font, Brushes.Black, e.MarginBounds, format)
            End Using
            Return charFrom + fitted
        End Function

    End Class

End Namespace
