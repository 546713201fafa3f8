''' <summary>
''' Checks the clipboard monitor and the snapshot camera. Each test clicks a toggle, puts data on
''' the system clipboard and raises Timer1's or Timer3's Tick itself through Driver.Tick, then reads
''' the note, the status label, the tooltip and the clipboard.
''' </summary>
Public Class ClipboardTests
    Inherits FormTest

    <Fact>
    Public Sub MonitorPastesCopiedTextAtTheEndAndEmptiesTheClipboard()
        SetNote(ui, "Notes:")
        ' The loop makes one pass for the tool bar button and one for the menu item; each pass
        ' ends with the monitor off and the note reset, so both passes start alike.
        For Each toggle As ToolStripItem In {ui.ToolStripButton4, ui.ToggleCaptureToolStripMenuItem}
            toggle.PerformClick()
            Assert.True(ui.Timer1.Enabled)
            Assert.Equal("Clipboard Monitor Activated ...", ui.ToolStripStatusLabel1.Text)
            Assert.Equal("Turn Clipboard Monitor Off", ui.ToolStripButton4.ToolTipText)
            Clipboard.SetText(" copied")
            ui.RichTextBoxPrintCtrl1.SelectionStart = ui.RichTextBoxPrintCtrl1.TextLength
            Tick(ui.Timer1)
            Assert.Equal("Notes: copied", ui.RichTextBoxPrintCtrl1.Text)
            Assert.False(Clipboard.ContainsText())
            toggle.PerformClick()
            Assert.False(ui.Timer1.Enabled)
            Assert.Equal("Clipboard Monitor Deactivated ...", ui.ToolStripStatusLabel1.Text)
            Assert.Equal("Turn Clipboard Monitor On", ui.ToolStripButton4.ToolTipText)
            SetNote(ui, "Notes:")
        Next
    End Sub

    <Fact>
    Public Sub TextIsPastedBeforeAnImageAndOncePerTick()
        ui.ToolStripButton4.PerformClick()
        Dim both As New DataObject()
        both.SetText("caption")
        both.SetImage(New Bitmap(4, 4))
        Clipboard.SetDataObject(both)
        ' Text and an image are on the clipboard together for two ticks; "caption" appearing only
        ' once shows the second tick did not paste the text again.
        Tick(ui.Timer1)
        Tick(ui.Timer1)
        Assert.Equal("caption", ui.RichTextBoxPrintCtrl1.Text)
        Assert.False(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub SnapshotShowsTheFrameThenCopiesItsAreaAndTurnsTheMonitorOn()
        For Each camera As ToolStripItem In {ui.ToolStripButton16, ui.TakeSnapshotToolStripMenuItem}
            camera.PerformClick()
            Dim frame = OpenForm(Of Snapshot)()
            Assert.True(ui.CameraReady)
            Assert.True(frame.Visible)
            camera.PerformClick()
            Assert.False(ui.CameraReady)
            Assert.True(ui.Timer1.Enabled)
            Assert.Equal("Clipboard Monitor Activated ...", ui.ToolStripStatusLabel1.Text)
            Assert.True(Clipboard.ContainsImage())
            Tick(ui.Timer3)
            Assert.Null(OpenForm(Of Snapshot)())
            ' Turns the monitor off again so the menu item's pass starts as the button's did.
            ui.ToolStripButton4.PerformClick()
        Next
    End Sub

End Class
