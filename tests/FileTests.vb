''' <summary>
''' Checks New, Save, closing and the help notes against real files. The constructor points the
''' NotesPath field at a fresh temporary folder, and tests set FName and txtChanged directly.
''' Prompts that a click opens are answered in order through Answering, where "Cancel" closes the
''' window.
''' </summary>
Public Class FileTests
    Inherits FormTest

    ''' <summary>Gives the form a notes folder of its own in a new temporary folder.</summary>
    Public Sub New()
        Dim notes = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(notes)
        SetField(ui, "NotesPath", notes)
    End Sub

    Function NotePath(ByVal name As String) As String
        Return Path.Combine(GetField(ui, "NotesPath"), name)
    End Function

    <Fact>
    Public Sub NewClearsTheNoteItsNameAndTheLastSavedText()
        SetNote(ui, "old note")
        SetField(ui, "FName", NotePath("old.cnf"))
        ui.ToolStripStatusLabel2.Text = "Last saved @ 10:00:00"
        ' Clearing txtChanged lets New go ahead without a save prompt, which nothing here would
        ' answer.
        ui.txtChanged = False
        ui.ToolStripButton1.PerformClick()
        Assert.Equal("", ui.RichTextBoxPrintCtrl1.Text)
        Assert.Equal("", GetField(ui, "FName"))
        Assert.Equal("", ui.ToolStripStatusLabel2.Text)
        Assert.True(ui.Timer2.Enabled)
    End Sub

    <Fact>
    Public Sub SaveWritesRichTextThatOpensAgainAndNamesTheTitle()
        Dim kept = NotePath("kept.cnf")
        SetNote(ui, "kept words")
        SetField(ui, "FName", kept)
        ui.ToolStripButton3.PerformClick()
        Assert.StartsWith("{\rtf", File.ReadAllText(kept))
        Assert.StartsWith("Last saved @ ", ui.ToolStripStatusLabel2.Text)
        ' Timer2's tick is raised before the title is read; the title then names the saved path.
        Tick(ui.Timer2)
        Assert.Equal("Clip Notes - " & kept, ui.Text)
        ui.txtChanged = False
        ui.NewToolStripMenuItem.PerformClick()
        ' LoadFile reads the saved rich text back; TrimEnd drops any line end the round trip adds.
        ui.RichTextBoxPrintCtrl1.LoadFile(kept)
        Assert.Equal("kept words", ui.RichTextBoxPrintCtrl1.Text.TrimEnd())
    End Sub

    <Fact>
    Public Sub Timer2ClearsTheChangeFlagAfterALoad()
        ui.txtChanged = True
        Tick(ui.Timer2)
        Assert.False(ui.txtChanged)
        Assert.False(ui.Timer2.Enabled)
        Assert.Equal("Clip Notes - Untitled", ui.Text)
    End Sub

    ''' <summary>
    ''' With no ".cnf" name the save asks for one; the dialog is cancelled at once, and the name it
    ''' keeps decides whether anything is written.
    ''' </summary>
    <Theory>
    <InlineData("plain.txt", False)>
    <InlineData("chosen.cnf", True)>
    Public Sub SaveWritesOnlyANameHoldingCnf(ByVal name As String, ByVal written As Boolean)
        SetNote(ui, "unnamed")
        ' The dialog keeps this file name when cancelled, so FName ends as the given path in both
        ' cases and only the ".cnf" file is written.
        ui.SaveFileDialog1.FileName = NotePath(name)
        Answering(Sub() ui.SaveToolStripMenuItem.PerformClick(), "Cancel")
        Assert.Equal(NotePath(name), GetField(ui, "FName"))
        Assert.Equal(written, File.Exists(NotePath(name)))
    End Sub

    <Fact>
    Public Sub ACancelledOrFailedSaveKeepsTheNoteAndIsNotShownAsSaved()
        SetNote(ui, "unsaved words")
        ' Answers "Yes" to saving first, then cancels the save dialog, so New must give up and
        ' leave the note as it was.
        Answering(Sub() ui.NewToolStripMenuItem.PerformClick(), "Yes", "Cancel")
        Assert.Equal("unsaved words", ui.RichTextBoxPrintCtrl1.Text)
        ' The folder "gone" is never created, so the save fails; "OK" dismisses the message that
        ' follows.
        SetField(ui, "FName", NotePath(Path.Combine("gone", "kept.cnf")))
        Answering(Sub() ui.ToolStripButton3.PerformClick(), "OK")
        Assert.Equal("", ui.ToolStripStatusLabel2.Text)
        Assert.False(ui.Timer2.Enabled)
    End Sub

    <Fact>
    Public Sub ExitAndClosingStayOpenWhenTheSaveIsCancelledAndOtherwiseCloseTheForm()
        SetNote(ui, "unsaved words")
        ' Cancelling the save keeps the form open both from Exit and from Close; answering "No"
        ' afterwards closes it without saving.
        Answering(Sub() ui.ExitToolStripMenuItem.PerformClick(), "Yes", "Cancel")
        Answering(Sub() ui.Close(), "Yes", "Cancel")
        Assert.False(ui.IsDisposed)
        Answering(Sub() ui.ExitToolStripMenuItem.PerformClick(), "No")
        Assert.True(ui.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelpMenuLoadsTheHelpNotesFromTheNotesFolder()
        ' Copies the help notes from the build's Notes folder into this test's notes folder, where
        ' the help items look for them.
        For Each help In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Notes"))
            File.Copy(help, NotePath(Path.GetFileName(help)))
        Next
        SetNote(ui, "")
        ui.ViewHelpToolStripMenuItem.PerformClick()
        Assert.StartsWith("Getting Started with Clip Notes", ui.RichTextBoxPrintCtrl1.Text)
        SetNote(ui, "")
        ui.HowDoIToolStripMenuItem.PerformClick()
        Assert.StartsWith("Clip Notes User Guide", ui.RichTextBoxPrintCtrl1.Text)
        SetNote(ui, "unsaved words")
        ' The note is unsaved and its name is unreachable, so the save before loading help fails;
        ' "OK" dismisses the message and the note stays.
        SetField(ui, "FName", NotePath(Path.Combine("gone", "kept.cnf")))
        Answering(Sub() ui.ViewHelpToolStripMenuItem.PerformClick(), "OK")
        Assert.Equal("unsaved words", ui.RichTextBoxPrintCtrl1.Text)
    End Sub

    <Fact>
    Public Sub OpenDocumentIsFalseForAMissingFile()
        Assert.False(ui.OpenDocument(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())))
    End Sub

End Class
