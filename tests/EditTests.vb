''' <summary>
''' Checks the Edit menu and the find panel: each test sets the note's text and selection, clicks a
''' menu item or panel button, and compares the note's text, its selection or the clipboard.
''' </summary>
Public Class EditTests
    Inherits FormTest

    <Fact>
    Public Sub CutCopyPasteDeleteSelectAllUndoAndTimeStamp()
        Dim note = ui.RichTextBoxPrintCtrl1
        note.Focus()
        SetNote(ui, "one two", 4, 3)
        ui.CutToolStripMenuItem.PerformClick()
        Assert.Equal("one ", note.Text)
        Assert.Equal("two", Clipboard.GetText())
        ui.UndoToolStripMenuItem.PerformClick()
        Assert.Equal("one two", note.Text)
        ' Undo restored the cut word, so it is selected again and deleted; the copy and paste that
        ' follow rebuild "one one" from "one " plus the copied "one".
        note.Select(4, 3)
        ui.DeleteToolStripMenuItem.PerformClick()
        note.Select(0, 3)
        ui.CopyToolStripMenuItem.PerformClick()
        Assert.Equal("one", Clipboard.GetText())
        note.Select(4, 0)
        ui.PasteToolStripMenuItem.PerformClick()
        Assert.Equal("one one", note.Text)
        note.Select(0, 1)
        ui.DeleteToolStripMenuItem.PerformClick()
        Assert.Equal("ne one", note.Text)
        ' With nothing selected, Delete still removes the one character after the caret, so "ne
        ' one" becomes "e one".
        note.Select(0, 0)
        ui.DeleteToolStripMenuItem.PerformClick()
        Assert.Equal("e one", note.Text)
        ui.SelectAllToolStripMenuItem.PerformClick()
        Assert.Equal(note.TextLength, note.SelectionLength)
        note.Select(0, 0)
        ui.TimeStampToolStripMenuItem.PerformClick()
        Assert.StartsWith(DateString & ": ", note.Text)
    End Sub

    <Fact>
    Public Sub FindNextSelectsTheFollowingMatches()
        Dim note = ui.RichTextBoxPrintCtrl1
        SetNote(ui, "alpha beta alpha beta alpha")
        ui.FindToolStripMenuItem.PerformClick()
        Assert.True(ui.Panel1.Visible)
        ui.TextBox1.Text = "alpha"
        ui.Button1.PerformClick()
        Assert.Equal(0, note.SelectionStart)
        Assert.Equal(5, note.SelectionLength)
        ' Find Next goes on from the current match at 0; "alpha beta " is 11 characters, so the
        ' next "alpha" starts at 11.
        ui.FindNextToolStripMenuItem.PerformClick()
        Assert.Equal(11, note.SelectionStart)
    End Sub

    <Fact>
    Public Sub ReplaceChangesTheSelectionOrTheNextMatchAndReplaceAllEveryMatch()
        Dim note = ui.RichTextBoxPrintCtrl1
        ui.FindToolStripMenuItem.PerformClick()
        ui.TextBox1.Text = "cat"
        ui.TextBox2.Text = "dog"
        SetNote(ui, "a cat and a cat", 0, 1)
        ' The selection is the "a" at 0, which is not a match, yet Replace puts "dog" in its
        ' place; with an empty selection it replaces the next "cat" instead.
        ui.Button2.PerformClick()
        Assert.Equal("dog cat and a cat", note.Text)
        note.Select(0, 0)
        ui.Button2.PerformClick()
        Assert.Equal("dog dog and a cat", note.Text)
        note.Select(8, 3)
        note.SelectionFont = New Font(note.Font, FontStyle.Bold)
        ' Bold is set on "and" at 8, so the check after Replace All shows that formatting outside
        ' the matches survives.
        ui.Button3.PerformClick()
        Assert.Equal("dog dog and a dog", note.Text)
        note.Select(8, 3)
        Assert.True(note.SelectionFont.Bold)
        note.Select(0, 0)
        ' No "cat" is left, so Replace with an empty selection changes nothing.
        ui.Button2.PerformClick()
        Assert.Equal("dog dog and a dog", note.Text)
    End Sub

    <Fact>
    Public Sub ReplacingWithoutATermShowsTheMessageAndResetsTheBox()
        SetNote(ui, "text")
        ui.FindToolStripMenuItem.PerformClick()
        ui.TextBox1.Text = ""
        ui.Button2.PerformClick()
        Dim message = OpenForm(Of CustomDialog)()
        Assert.Equal("I'm sorry please insert the word or phrase to replace and then try again ...", message.TextBox1.Text)
        Assert.False(message.Button1.Visible)
        Assert.Equal("OK", message.Button3.Text)
        Assert.Equal("[Find or replace what ... ]", ui.TextBox1.Text)
        Assert.Equal("text", ui.RichTextBoxPrintCtrl1.Text)
        message.Button3.PerformClick()
        Assert.Null(OpenForm(Of CustomDialog)())
    End Sub

End Class
