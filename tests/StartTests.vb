''' <summary>
''' Checks the state a fresh form loads with: the title, the monitor off, NotesPath under the
''' startup folder, and a font list holding only families that offer bold.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub LoadsUntitledWithMonitorOffNotesBesideTheProgramAndFontsListed()
        Assert.Equal("Clip Notes - Untitled", ui.Text)
        Assert.Equal("Clipboard Monitor Deactivated ...", ui.ToolStripStatusLabel1.Text)
        Assert.Equal(Application.StartupPath & "\Notes", GetField(ui, "NotesPath"))
        Assert.NotEmpty(ui.ToolStripComboBox1.Items)
        For Each name As String In ui.ToolStripComboBox1.Items
            Assert.True(New FontFamily(name).IsStyleAvailable(FontStyle.Bold), name)
        Next
    End Sub

End Class
