''' <summary>
''' Shown while View hides the menu, tool and status bars: lists the keyboard shortcuts.
''' </summary>
Public Class Hotkeys
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Clip Notes Hotkeys"
        ClientSize = New Size(300, 250)
        FormBorderStyle = FormBorderStyle.FixedSingle
        ' Manual placement makes the Location below take effect, so the list opens at screen point
        ' 760, 40 instead of where Windows would choose.
        StartPosition = FormStartPosition.Manual
        Location = New Point(760, 40)
        TopMost = True
        ' It stays above other windows but gets no taskbar button of its own.
        ShowInTaskbar = False
        ' Each line pairs a key with its action, separated by a tab, and the label fills the 300
        ' by 250 client area.
        Controls.Add(New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(8), .Text = _
            "F11" & vbTab & "Show the menu, tool and status bars" & vbCrLf & _
            "Ctrl+N" & vbTab & "New note" & vbCrLf & "Ctrl+O" & vbTab & "Open" & vbCrLf & "Ctrl+S" & vbTab & "Save" & vbCrLf & _
            "Ctrl+P" & vbTab & "Print" & vbCrLf & "Ctrl+F" & vbTab & "Find and replace" & vbCrLf & _
            "Ctrl+B" & vbTab & "Bold" & vbCrLf & "Ctrl+I" & vbTab & "Italic" & vbCrLf & "Ctrl+U" & vbTab & "Underline" & vbCrLf & _
            "F5" & vbTab & "Time stamp" & vbCrLf & "F8" & vbTab & "Take snapshot" & vbCrLf & _
            "F9" & vbTab & "Toggle clipboard monitor" & vbCrLf & "F1" & vbTab & "Help"})
    End Sub

End Class
