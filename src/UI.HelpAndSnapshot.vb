' Handles the form's registration, feedback, help and snapshot menu commands, plus file and
' counting helpers. A snapshot takes two clicks, and the CameraReady flag records which one is
' next. The first click shows the Snapshot window so it can be placed. The second click copies the
' screen area under that window to the clipboard as a bitmap, and then Timer3 closes the window.
' The help commands save the current note with SaveFile before they set FName from NotesPath and
' load a help document into the editor.
Partial Public Class UI
    Inherits System.Windows.Forms.Form

    Private Sub RegisterProductToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterProductToolStripMenuItem.Click

        On Error Resume Next
        MsgBox("This is a beta version and their is no registration required.  The beta period is due to expire on April 1, 2010.  To download a newer improved version at that time please go to www.vendor.example.  Thank you for testing our product.")
    End Sub

    Private Sub SubmitFeedbackToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubmitFeedbackToolStripMenuItem.Click

        On Error Resume Next
        Feedback.Show()
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next

        ' Timer3 turns itself off here, so this handler runs once for each snapshot.
        Timer3.Enabled = False
        Snapshot.Opacity = 20
        Snapshot.Show()
        Snapshot.Close()
    End Sub


    Private Sub TakeSnapshotToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TakeSnapshotToolStripMenuItem.Click

        ' On the first click the frame is only shown, and focus goes back to the editor.
        If CameraReady = False Then
            CameraReady = True
            Snapshot.Show()
            Me.RichTextBoxPrintCtrl1.Focus()
            Exit Sub
        End If

        CameraReady = False
        ' The empty Then branch leaves a running Timer1 alone, so the tooltip, sound and status
        ' text change only when Timer1 switches from off to on.
        If Timer1.Enabled = True Then
        Else
            Timer1.Enabled = True
            ToolStripButton4.ToolTipText = "Turn Clipboard Monitor Off"

            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
            ToolStripStatusLabel1.Text = "Clipboard Monitor Activated ..."
        End If
        Dim theGraphic As Graphics = Nothing
        ' The frame is made invisible so that CopyFromScreen captures what lies beneath it. The
        ' bitmap takes the window's size, and the copy starts at the window's screen location.
        Snapshot.Opacity = 0
        Try
            Dim theBitmap As Bitmap = New Bitmap(Snapshot.Width, Snapshot.Height)
            theGraphic = Graphics.FromImage(theBitmap)
            theGraphic.CopyFromScreen(Snapshot.Location.X, Snapshot.Location.Y, 0, 0, theBitmap.Size)

            Clipboard.SetImage(theBitmap)
            theBitmap = Nothing
        Finally
            theGraphic.Dispose()
            ' Timer3 is started in Finally, so the Snapshot window is closed even when the capture
            ' throws.
            Timer3.Enabled = True
        End Try
    End Sub

    Private Sub ViewHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewHelpToolStripMenuItem.Click

        On Error Resume Next
        ' The current note is saved before FName is changed and LoadFile replaces the text. An
        ' empty note is not saved, and a note whose save is cancelled or fails stays.
        If (Me.RichTextBoxPrintCtrl1.Text <> "") AndAlso Not SaveFile() Then Exit Sub
        FName = NotesPath & "\Getting Started.cnf"

        Me.RichTextBoxPrintCtrl1.LoadFile(FName)
    End Sub

    Private Sub HowDoIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HowDoIToolStripMenuItem.Click

        On Error Resume Next
        If (Me.RichTextBoxPrintCtrl1.Text <> "") AndAlso Not SaveFile() Then Exit Sub
        ' This follows the same save-then-load order as ViewHelp, but loads the user guide.
        FName = NotesPath & "\ClipNotes.UserGuide.cnf"

        Me.RichTextBoxPrintCtrl1.LoadFile(FName)
    End Sub

    Private Sub SetFont()
    End Sub


End Class


Module IO

    Function ReadFile(ByVal Filename As String)

        Dim fsFile As System.IO.FileStream
        Dim srFile As System.IO.StreamReader
        Dim fContents As String = ""

        ' FileMode.Open throws if the file does not exist. With no return type declared, the
        ' function returns Object.
        fsFile = New System.IO.FileStream(Filename, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        srFile = New System.IO.StreamReader(fsFile)
        fContents = srFile.ReadToEnd
        srFile.Close()
        fsFile.Close()
        Return fContents
    End Function

    Sub WriteFile(ByVal FileName As String, ByVal fContents As String)
        Dim funcWriter As System.IO.StreamWriter

        ' Passing False for append overwrites any existing file.
        funcWriter = New System.IO.StreamWriter(FileName, False)
        funcWriter.Write(fContents)
        funcWriter.Close()

    End Sub

    Function WordCount(ByVal WholeString As String, ByVal SubStringToCount As String) As Long
        On Error Resume Next
        Dim strSplit() As String = Split(WholeString, SubStringToCount)
        Dim LIbound As Long, UpBound As Long

        LIbound = LBound(strSplit)
        UpBound = UBound(strSplit)
        ' The count is the number of pieces after the split, which is one more than the number of
        ' separators. For example, "a b c" split on " " gives three pieces, so the result is 3.
        WordCount = UpBound - LIbound + 1 '+ 1 to find number of words in something

    End Function

End Module
