' Stand-in for the outside RichTextBoxPrintCtrl control: a RichTextBox that prints a range of its
' text onto a page, in the control's font, and that saves and finds as the control does on Windows.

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
        ''' Finds str between start and end and selects it, as the control does on Windows; returns
        ''' where it starts, or -1.
        ''' </summary>
        Public Overloads Function Find(ByVal str As String, ByVal start As Integer, ByVal [end] As Integer, ByVal options As RichTextBoxFinds) As Integer
            Dim found As Integer = MyBase.Find(str, start, [end], options)
            If found >= 0 Then [Select](found, str.Length)
            Return found
        End Function

        Public Overloads Function Find(ByVal str As String) As Integer
            Return Find(str, 0, TextLength, RichTextBoxFinds.None)
        End Function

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
