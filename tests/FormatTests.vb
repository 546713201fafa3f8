''' <summary>
''' Checks the formatting commands on the note's selection: each test selects text, clicks a tool
''' bar button or menu item and reads SelectionFont, SelectionAlignment or SelectionBackColor back.
''' </summary>
Public Class FormatTests
    Inherits FormTest

    <Fact>
    Public Sub ToolBarAndMenuFormatTheSelection()
        Dim note = ui.RichTextBoxPrintCtrl1
        SetNote(ui, "format me", 0, 6)
        Dim before = ui.ToolStripButton7.Image
        ui.ToolStripButton7.PerformClick()
        Assert.True(note.SelectionFont.Bold)
        ' The bold button's picture changes when it is clicked, so the same Image object must not
        ' come back.
        Assert.NotSame(before, ui.ToolStripButton7.Image)
        ui.ItalicToolStripMenuItem.PerformClick()
        Assert.True(note.SelectionFont.Italic)
        ui.ToolStripMenuItem18.PerformClick()
        Assert.Equal(8.0F, note.SelectionFont.Size)
        Assert.Equal("8", ui.ToolStripDropDownButton1.Text)
        Dim family = ui.ToolStripComboBox1.Items.Cast(Of String)().First(Function(name) name <> note.SelectionFont.Name)
        ' Raising OnDropDown first does what opening the list does; the family picked differs from
        ' the current one, so the check cannot pass without a change.
        Raise(ui.ToolStripComboBox1, "OnDropDown", EventArgs.Empty)
        ui.ToolStripComboBox1.SelectedItem = family
        Assert.Equal(family, note.SelectionFont.Name)
        ui.ToolStripButton11.PerformClick()
        Assert.Equal(HorizontalAlignment.Center, note.SelectionAlignment)
        ui.AlignRightToolStripMenuItem.PerformClick()
        Assert.Equal(HorizontalAlignment.Right, note.SelectionAlignment)
        ' Highlight takes the colour already set on ColorDialog1; ToArgb compares the values,
        ' because Color.Yellow is a named colour and the colour read back may not be.
        ui.ColorDialog1.Color = Color.Yellow
        ui.HighlightToolStripMenuItem.PerformClick()
        Assert.Equal(Color.Yellow.ToArgb(), note.SelectionBackColor.ToArgb())
        ui.WordWrapToolStripMenuItem.PerformClick()
        Assert.False(note.WordWrap)
        note.Select(note.TextLength, 0)
        Raise(note, "OnKeyUp", New KeyEventArgs(Keys.Tab))
        Assert.EndsWith(vbTab, note.Text)
        Assert.True(ui.txtChanged)
    End Sub

    <Fact>
    Public Sub CancellingTheCustomFontKeepsAMixedSelection()
        Dim note = ui.RichTextBoxPrintCtrl1
        SetNote(ui, "bold plain", 0, 4)
        note.SelectionFont = New Font(note.Font, FontStyle.Bold)
        note.Select(0, 10)
        ' Cancelling the custom font dialog must not apply one font to the whole mixed selection,
        ' so "bold" stays bold.
        Answering(Sub() ui.CustomToolStripMenuItem2.PerformClick(), "Cancel")
        note.Select(0, 4)
        Assert.True(note.SelectionFont.Bold)
    End Sub

    ''' <summary>
    ''' Every style toggle on the tool bar and in the menu flips its own style on any of the eight
    ''' starting styles and keeps the other two.
    ''' </summary>
    <Fact>
    Public Sub EachStyleToggleFlipsOnlyItsOwnStyle()
        Dim note = ui.RichTextBoxPrintCtrl1
        Dim toggles = {(ui.ToolStripButton7, FontStyle.Bold), (ui.ToolStripButton8, FontStyle.Italic),
                       (ui.ToolStripButton9, FontStyle.Underline), (ui.BoldToolStripMenuItem, FontStyle.Bold),
                       (ui.ItalicToolStripMenuItem, FontStyle.Italic), (ui.UnderlineToolStripMenuItem, FontStyle.Underline)}
        SetNote(ui, "styled", 0, 6)
        For Each toggle In toggles
            ' Regular to Bold Or Italic Or Underline runs from 0 to 7, every mix of the three
            ' styles; Xor flips only the toggled bit, so a start of 5 (Bold and Underline) with
            ' Italic expects 7.
            For start As FontStyle = FontStyle.Regular To FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline
                note.SelectionFont = New Font(note.Font, start)
                toggle.Item1.PerformClick()
                Assert.Equal(start Xor toggle.Item2, note.SelectionFont.Style)
            Next
        Next
    End Sub

End Class
