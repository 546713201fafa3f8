
''' <summary>
''' Checks printing, the View toggle and the windows opened from the menus and tool bar, reading
''' open forms through OpenForm and private fields through GetField.
''' </summary>
Public Class WindowTests
    Inherits FormTest

    <Fact>
    Public Sub ALongNotePrintsOnSeveralPagesEachStartingWhereTheLastStopped()
        Dim note = ui.RichTextBoxPrintCtrl1
        SetNote(ui, String.Join(vbLf, Enumerable.Range(1, 200).Select(Function(i) "Printed line " & i)))
        ' BeginPrint is raised once before any page. Each page then records checkPrint, which must
        ' grow, and pages stop when HasMorePages turns false.
        Raise(ui.PrintDocument1, "OnBeginPrint", New PrintEventArgs())
        Dim starts As New List(Of Integer) From {0}
        Using page As New Bitmap(850, 1100), paper = Graphics.FromImage(page)
            Dim e As PrintPageEventArgs
            Do
                ' Each page gets new event args, because the handler sets HasMorePages on the args
                ' it is given.
                e = New PrintPageEventArgs(paper, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing)
                Raise(ui.PrintDocument1, "OnPrintPage", e)
                starts.Add(GetField(ui, "checkPrint"))
                Assert.True(starts.Last() > starts(starts.Count - 2), "each page prints something")
            Loop While e.HasMorePages
        End Using
        Assert.True(starts.Count > 2, "more than one page")
        ' The last recorded position equals the note's length, so the pages together cover all of
        ' its text.
        Assert.Equal(note.TextLength, starts.Last())
    End Sub

    <Fact>
    Public Sub ViewHidesTheBarsWithHotkeysShownAndBringsThemBack()
        ui.ViewToolStripMenuItem.PerformClick()
        Assert.False(ui.MenuStrip1.Visible Or ui.ToolStrip1.Visible Or ui.StatusStrip1.Visible)
        Assert.True(OpenForm(Of Hotkeys)().Visible)
        ui.ViewToolStripMenuItem.PerformClick()
        Assert.True(ui.MenuStrip1.Visible And ui.ToolStrip1.Visible And ui.StatusStrip1.Visible)
        Assert.Null(OpenForm(Of Hotkeys)())
    End Sub

    <Fact>
    Public Sub AboutOptionsAndFeedbackOpenTheirWindows()
        ui.AboutClipNotesToolStripMenuItem.PerformClick()
        Assert.Equal("About Clip Notes", OpenForm(Of AboutBox1)().Text)
        ui.ToolStripButton5.PerformClick()
        Assert.NotNull(OpenForm(Of Options)())
        OpenForm(Of Options)().Close()
        ui.OptionsToolStripMenuItem.PerformClick()
        Assert.NotNull(OpenForm(Of Options)())
        ui.SubmitFeedbackToolStripMenuItem.PerformClick()
        Assert.NotNull(OpenForm(Of Feedback)())
    End Sub

End Class
