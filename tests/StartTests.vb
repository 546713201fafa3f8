Public Class StartTests

    <Fact>
    Public Sub LoadsUntitledWithMonitorOffAndFontsListed()
        Dim ui = Start()
        Try
            Assert.Equal("Clip Notes - Untitled", ui.Text)
            Assert.Equal("Clipboard Monitor Deactivated ...", ui.ToolStripStatusLabel1.Text)
            Assert.NotEmpty(ui.ToolStripComboBox1.Items)
            For Each name As String In ui.ToolStripComboBox1.Items
                Assert.True(New FontFamily(name).IsStyleAvailable(FontStyle.Bold), name)
            Next
        Finally
            Finish(ui)
        End Try
    End Sub

End Class
