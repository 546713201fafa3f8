' Gives the note editor form its formatting, file, spell-check, screen-snapshot and
' clipboard-monitor commands, all working on RichTextBoxPrintCtrl1. The bold, italic and underline
' handlers each read the selection's current style, flip one flag and rebuild the font from all
' three. The alignment, bullet and highlight handlers set selection properties directly.
' CreateNewFile and OpenFile ask whether to save when txtChanged is set and the editor has text,
' call SaveFile, and stop if it returns False. After clearing or loading they enable Timer2, whose
' single tick retitles the window from FName and resets txtChanged, so the TextChanged raised by
' the load or clear does not leave the note marked as changed.
Partial Public Class UI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Full path of the open note; empty means untitled, and only paths containing ".cnf" count as
    ''' saved notes for SaveFile and the save prompts.
    ''' </summary>
    Dim FName As String
    ''' <summary>
    ''' Starting folder for both file dialogs, created by SaveFile if missing; this path plus a
    ''' backslash is stripped from FName for the window title and the prompts.
    ''' </summary>
    Dim NotesPath As String
    ''' <summary>
    ''' Set True after a spell check finishes, and False when Word could not be used.
    ''' </summary>
    Dim SPELLWORKING As Boolean
    ''' <summary>
    ''' Two-click state for ToolStripButton16: when False the next click shows the Snapshot frame,
    ''' when True the next click captures the screen under it.
    ''' </summary>
    Public CameraReady As Boolean

    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Enabled and disabled to switch the clipboard monitor on and off; the tooltip, sound and
    ''' status text change with it.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel

    ''' <summary>
    ''' Toggles bold on the selection and keeps its italic and underline. Example: a bold, italic,
    ''' non-underlined selection gives FontBold False, FontItalics True and FontUnderlined False, so
    ''' the new style is Italic alone and the button shows bold.ico.
    ''' </summary>
    Private Sub ToolStripButton7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' With On Error Resume Next, a failed bitmap load or font creation is skipped and the
        ' following statements still run.
        On Error Resume Next
        txtChanged = True
        Dim currentFont As Font
        Dim newFontStyle As FontStyle

        ' SelectionFont is Nothing when the selection spans more than one font, so a mixed
        ' selection is left unchanged.
        If Not RichTextBoxPrintCtrl1.SelectionFont Is Nothing Then
            currentFont = RichTextBoxPrintCtrl1.SelectionFont

            If RichTextBoxPrintCtrl1.SelectionFont.Italic = True Then
                FontItalics = True
            Else
                FontItalics = False
            End If

            If RichTextBoxPrintCtrl1.SelectionFont.Underline = True Then
                FontUnderlined = True
            Else
                FontUnderlined = False
            End If

            ' The flag is set to the opposite of the current bold state, and the button image
            ' shows the result: bold_d.bmp when bold is being turned on.
            If RichTextBoxPrintCtrl1.SelectionFont.Bold = True Then
                FontBold = False
                ToolStripButton7.Image = New Bitmap(GraphicsPath & "bold.ico")
            Else
                FontBold = True
                ToolStripButton7.Image = New Bitmap(GraphicsPath & "bold_d.bmp")
            End If
            ' Each true/false combination of the three flags has its own branch, which gives the
            ' same style as OR-ing the chosen FontStyle flags.
            If FontBold = True And FontItalics = True And FontUnderlined = True Then
                newFontStyle = (FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
            ElseIf FontBold = True And FontItalics = True And FontUnderlined = False Then
                newFontStyle = (FontStyle.Bold Or FontStyle.Italic)
            ElseIf FontBold = True And FontItalics = False And FontUnderlined = True Then
                newFontStyle = (FontStyle.Bold Or FontStyle.Underline)
            ElseIf FontBold = True And FontItalics = False And FontUnderlined = False Then
                newFontStyle = (FontStyle.Bold)
            ElseIf FontBold = False And FontItalics = True And FontUnderlined = True Then
                newFontStyle = (FontStyle.Italic Or FontStyle.Underline)
            ElseIf FontBold = False And FontItalics = True And FontUnderlined = False Then
                newFontStyle = (FontStyle.Italic)
            ElseIf FontBold = False And FontItalics = False And FontUnderlined = True Then
                newFontStyle = FontStyle.Underline
            ElseIf FontBold = False And FontItalics = False And FontUnderlined = False Then
                newFontStyle = FontStyle.Regular
            Else
                MsgBox(FontBold & " - " & FontItalics & " - " & FontUnderlined)
            End If
            ' Family and size come from the selection's font, so only the style changes.
            RichTextBoxPrintCtrl1.SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as the bold toolbar button, including the change to ToolStripButton7's image, so
    ''' the menu and the button stay in step.
    ''' </summary>
    Private Sub BoldToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoldToolStripMenuItem.Click
        On Error Resume Next
        txtChanged = True
        Dim currentFont As Font
        Dim newFontStyle As FontStyle

        If Not RichTextBoxPrintCtrl1.SelectionFont Is Nothing Then
            currentFont = RichTextBoxPrintCtrl1.SelectionFont

            If RichTextBoxPrintCtrl1.SelectionFont.Italic = True Then
                FontItalics = True
            Else
                FontItalics = False
            End If

            If RichTextBoxPrintCtrl1.SelectionFont.Underline = True Then
                FontUnderlined = True
            Else
                FontUnderlined = False
            End If

            If RichTextBoxPrintCtrl1.SelectionFont.Bold = True Then
                FontBold = False
                ToolStripButton7.Image = New Bitmap(GraphicsPath & "bold.ico")
            Else
                FontBold = True
                ToolStripButton7.Image = New Bitmap(GraphicsPath & "bold_d.bmp")
            End If
            If FontBold = True And FontItalics = True And FontUnderlined = True Then
                newFontStyle = (FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
            ElseIf FontBold = True And FontItalics = True And FontUnderlined = False Then
                newFontStyle = (FontStyle.Bold Or FontStyle.Italic)
            ElseIf FontBold = True And FontItalics = False And FontUnderlined = True Then
                newFontStyle = (FontStyle.Bold Or FontStyle.Underline)
            ElseIf FontBold = True And FontItalics = False And FontUnderlined = False Then
                newFontStyle = (FontStyle.Bold)
            ElseIf FontBold = False And FontItalics = True And FontUnderlined = True Then
                newFontStyle = (FontStyle.Italic Or FontStyle.Underline)
            ElseIf FontBold = False And FontItalics = True And FontUnderlined = False Then
                newFontStyle = (FontStyle.Italic)
            ElseIf FontBold = False And FontItalics = False And FontUnderlined = True Then
                newFontStyle = FontStyle.Underline
            ElseIf FontBold = False And FontItalics = False And FontUnderlined = False Then
                newFontStyle = FontStyle.Regular
            Else


                MsgBox(FontBold & " - " & FontItalics & " - " & FontUnderlined)

            End If
            RichTextBoxPrintCtrl1.SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)

        End If

    End Sub

    ''' <summary>
    ''' Toggles italic and keeps bold and underline; ToolStripButton8's image follows the new italic
    ''' state.
    ''' </summary>
    Private Sub ItalicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItalicToolStripMenuItem.Click
        On Error Resume Next
        txtChanged = True
        Dim currentFont As Font
        Dim newFontStyle As FontStyle

        If Not RichTextBoxPrintCtrl1.SelectionFont Is Nothing Then
            currentFont = RichTextBoxPrintCtrl1.SelectionFont

            If RichTextBoxPrintCtrl1.SelectionFont.Italic = True Then
                FontItalics = False
                ToolStripButton8.Image = New Bitmap(GraphicsPath & "italic.ico")
            Else
                FontItalics = True
                ToolStripButton8.Image = New Bitmap(GraphicsPath & "italic_d.bmp")
            End If

            If RichTextBoxPrintCtrl1.SelectionFont.Underline = True Then
                FontUnderlined = True
            Else
                FontUnderlined = False
            End If

            ' Bold is read here, not flipped; when the selection is not bold, the bold button is
            ' reset to its plain image.
            If RichTextBoxPrintCtrl1.SelectionFont.Bold = True Then
                FontBold = True
            Else
                FontBold = False
                ToolStripButton7.Image = New Bitmap(GraphicsPath & "bold.ico")
            End If
            If FontBold = True And FontItalics = True And FontUnderlined = True Then
                newFontStyle = (FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
            ElseIf FontBold = True And FontItalics = True And FontUnderlined = False Then
                newFontStyle = (FontStyle.Bold Or FontStyle.Italic)
            ElseIf FontBold = True And FontItalics = False And FontUnderlined = True Then
                newFontStyle = (FontStyle.Bold Or FontStyle.Underline)
            ElseIf FontBold = True And FontItalics = False And FontUnderlined = False Then
                newFontStyle = (FontStyle.Bold)
            ElseIf FontBold = False And FontItalics = True And FontUnderlined = True Then
                newFontStyle = (FontStyle.Italic Or FontStyle.Underline)
            ElseIf FontBold = False And FontItalics = True And FontUnderlined = False Then
                newFontStyle = (FontStyle.Italic)
            ElseIf FontBold = False And FontItalics = False And FontUnderlined = True Then
                newFontStyle = FontStyle.Underline
            ElseIf FontBold = False And FontItalics = False And FontUnderlined = False Then
                newFontStyle = FontStyle.Regular
            Else
                MsgBox(FontBold & " - " & FontItalics & " - " & FontUnderlined)
            End If
            RichTextBoxPrintCtrl1.SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)

        End If
    End Sub

    ''' <summary>
    ''' Toggles underline and keeps bold and italic. Example: plain text gives FontUnderlined True,
    ''' so the style becomes Underline and ToolStripButton9 shows underlne_d.bmp.
    ''' </summary>
    Private Sub UnderlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnderlineToolStripMenuItem.Click
        On Error Resume Next
        txtChanged = True
        Dim currentFont As Font
        Dim newFontStyle As FontStyle

        If Not RichTextBoxPrintCtrl1.SelectionFont Is Nothing Then
            currentFont = RichTextBoxPrintCtrl1.SelectionFont

            If RichTextBoxPrintCtrl1.SelectionFont.Italic = True Then
                FontItalics = True
            Else
                FontItalics = False
            End If

            If RichTextBoxPrintCtrl1.SelectionFont.Underline = True Then
                FontUnderlined = False
                ToolStripButton9.Image = New Bitmap(GraphicsPath & "underlne.ico")
            Else
                FontUnderlined = True
                ToolStripButton9.Image = New Bitmap(GraphicsPath & "underlne_d.bmp")
            End If

            If RichTextBoxPrintCtrl1.SelectionFont.Bold = True Then
                FontBold = True
            Else
                FontBold = False
            End If
            If FontBold = True And FontItalics = True And FontUnderlined = True Then
                newFontStyle = (FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
            ElseIf FontBold = True And FontItalics = True And FontUnderlined = False Then
                newFontStyle = (FontStyle.Bold Or FontStyle.Italic)
            ElseIf FontBold = True And FontItalics = False And FontUnderlined = True Then
                newFontStyle = (FontStyle.Bold Or FontStyle.Underline)
            ElseIf FontBold = True And FontItalics = False And FontUnderlined = False Then
                newFontStyle = (FontStyle.Bold)
            ElseIf FontBold = False And FontItalics = True And FontUnderlined = True Then
                newFontStyle = (FontStyle.Italic Or FontStyle.Underline)
            ElseIf FontBold = False And FontItalics = True And FontUnderlined = False Then
                newFontStyle = (FontStyle.Italic)
            ElseIf FontBold = False And FontItalics = False And FontUnderlined = True Then
                newFontStyle = FontStyle.Underline
            ElseIf FontBold = False And FontItalics = False And FontUnderlined = False Then
                newFontStyle = FontStyle.Regular
            Else
                MsgBox(FontBold & " - " & FontItalics & " - " & FontUnderlined)
            End If
            RichTextBoxPrintCtrl1.SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)

        End If
    End Sub

    ''' <summary>
    ''' txtChanged is set so that the save prompt also covers edits that only change formatting.
    ''' </summary>
    Private Sub AlignLeftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignLeftToolStripMenuItem.Click
        On Error Resume Next
        txtChanged = True

        RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Left

    End Sub

    Private Sub AlignCenterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignCenterToolStripMenuItem.Click
        On Error Resume Next
        txtChanged = True

        RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    Private Sub AlignRightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignRightToolStripMenuItem.Click
        On Error Resume Next
        txtChanged = True

        RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Right

    End Sub

    ''' <summary>
    ''' Turning bullets on also swaps the indent between 0 and 80 pixels: 0 becomes 80, 80 becomes
    ''' 0, and any other value is kept. Turning bullets off always resets the indent to 0.
    ''' </summary>
    Private Sub BulletListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BulletListToolStripMenuItem.Click
        On Error Resume Next
        txtChanged = True
        With Me.RichTextBoxPrintCtrl1

            If Not .SelectionBullet Then
                If .SelectionIndent = 0 Then
                    .SelectionIndent = 80
                Else
                    If .SelectionIndent = 80 Then
                        .SelectionIndent = 0
                    End If
                End If
                RichTextBoxPrintCtrl1.SelectionBullet = True
            Else
                .SelectionBullet = False
                .SelectionIndent = 0
            End If
        End With


    End Sub

    ''' <summary>
    ''' Options is shown modelessly, so the editor stays usable while it is open.
    ''' </summary>
    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        On Error Resume Next
        Options.Show()

    End Sub

    ''' <summary>
    ''' Clears the editor for a new, untitled note, first offering to save any unsaved text.
    ''' </summary>
    Private Sub CreateNewFile()
        On Error Resume Next
        Dim msgrslt As Integer = 0

        ' An empty editor never triggers the prompt, even when txtChanged is set.
        If txtChanged = True And Len(RichTextBoxPrintCtrl1.Text) > 0 Then
            If InStr(FName, ".cnf") > 0 Then
                msgrslt = MsgBox("Do you want to save changes made to """ & Replace(FName, NotesPath & "\", "") & """ before continuing?", MsgBoxStyle.YesNo)
            Else
                msgrslt = MsgBox("Do you want to save changes made to the current file before continuing?", MsgBoxStyle.YesNo)
            End If
            If msgrslt = MsgBoxResult.Yes Then
                ' A failed or cancelled save leaves the note and its name untouched.
                If Not SaveFile() Then Exit Sub
                RichTextBoxPrintCtrl1.Clear()
                OpenFileDialog1.FileName = ""
                SaveFileDialog1.FileName = ""
                FName = ""
                ' Timer2 ticks after Clear has raised TextChanged, so the title becomes Untitled
                ' and txtChanged ends False.
                Timer2.Enabled = True
            Else
                RichTextBoxPrintCtrl1.Clear()
                OpenFileDialog1.FileName = ""
                SaveFileDialog1.FileName = ""
                FName = ""
                Timer2.Enabled = True
            End If
        Else
            RichTextBoxPrintCtrl1.Clear()
            OpenFileDialog1.FileName = ""
            SaveFileDialog1.FileName = ""
            FName = ""
            Timer2.Enabled = True
        End If
        Timer2.Enabled = True
        ToolStripStatusLabel2.Text = ""
    End Sub

    ''' <summary>
    ''' Loads a note into the editor through OpenFileDialog1, first offering to save any unsaved
    ''' text.
    ''' </summary>
    Private Sub OpenFile()
        On Error Resume Next
        Dim msgrslt As Integer = 0

        If txtChanged = True And Len(RichTextBoxPrintCtrl1.Text) > 0 Then
            If InStr(FName, ".cnf") > 0 Then
                msgrslt = MsgBox("Do you want to save changes made to """ & Replace(FName, NotesPath & "\", "") & """ before continuing?", MsgBoxStyle.YesNo)
            Else
                msgrslt = MsgBox("Do you want to save changes made to the current file before continuing?", MsgBoxStyle.YesNo)
            End If
            If msgrslt = MsgBoxResult.Yes Then
                If Not SaveFile() Then Exit Sub
                Timer2.Enabled = True

                ' The name is cleared so that a cancelled dialog leaves it empty and the next
                ' check exits without loading; in these branches the dialog therefore always
                ' starts in NotesPath.
                OpenFileDialog1.FileName = ""
                If OpenFileDialog1.FileName = "" Then
                    OpenFileDialog1.InitialDirectory = NotesPath
                End If
                OpenFileDialog1.ShowDialog()

                If OpenFileDialog1.FileName = "" Then Exit Sub
                ' LoadFile with only a path reads the file as RTF.
                RichTextBoxPrintCtrl1.LoadFile(OpenFileDialog1.FileName)
                FName = OpenFileDialog1.FileName
                Timer2.Enabled = True
            Else
                OpenFileDialog1.FileName = ""
                If OpenFileDialog1.FileName = "" Then
                    OpenFileDialog1.InitialDirectory = NotesPath
                End If
                OpenFileDialog1.ShowDialog()

                If OpenFileDialog1.FileName = "" Then Exit Sub

                RichTextBoxPrintCtrl1.LoadFile(OpenFileDialog1.FileName)
                FName = OpenFileDialog1.FileName
                Timer2.Enabled = True
            End If
        Else
            ' With nothing to save, the dialog starts on the current note's name, or in NotesPath
            ' for an untitled note.
            OpenFileDialog1.FileName = FName
            If OpenFileDialog1.FileName = "" Then
                OpenFileDialog1.InitialDirectory = NotesPath
            End If
            OpenFileDialog1.ShowDialog()
            ' Only a chosen path containing ".cnf" is loaded, so a dialog cancelled on an untitled
            ' note ends here.
            If InStr(OpenFileDialog1.FileName, ".cnf") < 1 Then
                Exit Sub
            End If
            RichTextBoxPrintCtrl1.LoadFile(OpenFileDialog1.FileName)
            FName = OpenFileDialog1.FileName
            Timer2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the note was written to a ".cnf" file. A failed write is shown to the user.
    ''' </summary>
    Private Function SaveFile() As Boolean
        ' Errors from the dialog or the write don't stop the function; they are checked through
        ' Err after the steps.
        On Error Resume Next

        ' A note already saved under a ".cnf" path is overwritten in place with no dialog;
        ' SaveFile with only a path writes RTF.
        If InStr(FName, ".cnf") > 0 Then
            RichTextBoxPrintCtrl1.SaveFile(FName)
        Else
            ' The notes folder is created on the first save so the dialog can open in it.
            If Not My.Computer.FileSystem.DirectoryExists(NotesPath) Then My.Computer.FileSystem.CreateDirectory(NotesPath)

            SaveFileDialog1.InitialDirectory = NotesPath
            SaveFileDialog1.ShowDialog()
            ' FName takes the dialog's result even when the dialog is cancelled; it is then empty
            ' and the note stays untitled.
            FName = SaveFileDialog1.FileName
            ' A chosen name without ".cnf" is not written.
            If InStr(FName, ".cnf") > 0 Then
                RichTextBoxPrintCtrl1.SaveFile(FName)
            End If
        End If
        ' A cancelled dialog or a failed write returns False, so callers keep the note.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Exclamation) Else SaveFile = InStr(FName, ".cnf") > 0

    End Function

    ''' <summary>
    ''' Works as a one-shot timer: it turns itself off on the first tick, so each enable updates the
    ''' title once.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next

        Timer2.Enabled = False

        If FName <> "" Then
            Me.Text = "Clip Notes - " & Replace(FName, NotesPath & "\", "")
        Else
            Me.Text = "Clip Notes - Untitled"
        End If
        ' Resetting the flag here, after the load or clear has raised TextChanged, marks the
        ' freshly opened or blank note as unchanged.
        txtChanged = False
    End Sub

    ''' <summary>
    ''' Any edit, load or clear marks the note as changed until Timer2's next tick.
    ''' </summary>
    Private Sub RichTextBoxPrintCtrl1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBoxPrintCtrl1.TextChanged
        On Error Resume Next
        txtChanged = True

    End Sub

    ''' <summary>
    ''' Puts the editor back on top of other windows when the print preview closes.
    ''' </summary>
    Private Sub PrintPreviewDialog1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles PrintPreviewDialog1.FormClosing
        On Error Resume Next

        Me.TopMost = True

    End Sub

    ''' <summary>
    ''' Checks spelling and grammar by pasting the box's RTF into a hidden Word document, running
    ''' Word's checker, and copying the corrected content back. Word is late-bound, so the member
    ''' calls on Object rely on Option Strict Off. The clipboard carries the text both ways, so
    ''' whatever it held before is replaced.
    ''' </summary>
    Private Sub SpellAndGrammarCheck(ByVal YourTextbox As System.Windows.Forms.RichTextBox)
        Try
            Dim objMSWord As Object = Nothing
            Dim objDocuments As Object
            Dim objDocument As Object = Nothing
            Dim oData As IDataObject = Nothing

            ' A box with no RTF is left alone and Word is not started.
            If YourTextbox.Rtf = "" Then
                Exit Sub
            End If

            objMSWord = Activator.CreateInstance(Type.GetTypeFromProgID("Word.Application"))
            ' The two InvokeMember calls get Word's Documents collection and add a blank document
            ' to it.
            objDocuments = objMSWord.GetType().InvokeMember("Documents", Reflection.BindingFlags.GetProperty, Nothing, objMSWord, Nothing)
            objDocument = objDocuments.GetType().InvokeMember("Add", Reflection.BindingFlags.InvokeMethod, Nothing, objDocuments, Nothing)

            ' The Word window is kept hidden and moved off screen, so only its checking dialog is
            ' seen.
            objMSWord.Visible = False
            objMSWord.WindowState = 0
            objMSWord.Top = -3000
            Clipboard.SetData(DataFormats.Rtf, YourTextbox.Rtf)

            With objDocument
                .Content.Paste()
                .Activate()
                .CheckGrammar()
                .Content.Copy()

                oData = Clipboard.GetDataObject()

                ' The box is updated only when Word has put RTF back on the clipboard.
                If oData.GetDataPresent(DataFormats.Rtf) Then YourTextbox.Rtf = oData.GetData(DataFormats.Rtf)
                ' Marking the document as saved lets Close and Quit run without a save prompt.
                .Saved = True
                .Close()
            End With
            objMSWord.Quit()

            MsgBox("Spelling check complete!")
            SPELLWORKING = True

        Catch exp As System.Runtime.InteropServices.COMException
            ' If user doesn't have Microsoft Word installed then the 
            ' Activator will throw a COM Interop exception
            MsgBox("MS Word must be installed to perform spelling checks", MsgBoxStyle.OkOnly, _
    "Spell check is not available")
            SPELLWORKING = False
        Catch ex As Exception
            ' Any other failure during the round trip to Word also marks spell check as not
            ' working.
            SPELLWORKING = False
            MsgBox("Error, Make sure you have MS word installed.", MsgBoxStyle.OkOnly, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The first click shows the Snapshot frame. The second click copies the screen area under that
    ''' frame to the clipboard as a bitmap and turns the clipboard monitor on if it was off.
    ''' </summary>
    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click


        If CameraReady = False Then
            CameraReady = True
            Snapshot.Show()
            Exit Sub
        Else
            CameraReady = False
        End If


        ' A monitor that is already running is left as is; only a stopped monitor is switched on
        ' and announced.
        If Timer1.Enabled = True Then
        Else
            Timer1.Enabled = True
            ToolStripButton4.ToolTipText = "Turn Clipboard Monitor Off"
            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
            ToolStripStatusLabel1.Text = "Clipboard Monitor Activated ..."
        End If

        Dim background As Graphics = Nothing
        ' The frame is made fully transparent before the capture so it does not appear in the
        ' copied image.
        Snapshot.Opacity = 0


        Try

            Dim bmp As New Bitmap(Snapshot.Width, Snapshot.Height)
            background = Graphics.FromImage(bmp)
            ' Copies from the frame's top-left screen point into the bitmap at 0,0, over the
            ' frame's width and height. Example: a 400x300 frame at (100,50) copies screen pixels
            ' 100–499 across and 50–349 down.
            background.CopyFromScreen(Snapshot.Location.X, Snapshot.Location.Y, 0, 0, bmp.Size)
            Clipboard.SetImage(bmp)


            bmp = Nothing

        Finally

            background.Dispose()
            ' Timer3 is enabled whether or not the capture succeeded.
            Timer3.Enabled = True
        End Try


    End Sub

    ''' <summary>
    ''' Applies the colour ColorDialog1 last held as the highlight; the dialog itself is not shown
    ''' here.
    ''' </summary>
    Private Sub HighlightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HighlightToolStripMenuItem.Click
        On Error Resume Next

        RichTextBoxPrintCtrl1.SelectionBackColor = ColorDialog1.Color

    End Sub

    ''' <summary>
    ''' Switches the clipboard monitor on or off, and sets the tooltip, sound and status text to
    ''' match the new state.
    ''' </summary>
    Private Sub ToggleCaptureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleCaptureToolStripMenuItem.Click
        On Error Resume Next

        ' Text on the clipboard is cleared before either switch.
        If Clipboard.GetText() <> "" Then Clipboard.Clear()

        If Timer1.Enabled = True Then
            Timer1.Enabled = False
            ToolStripButton4.ToolTipText = "Turn Clipboard Monitor On"
            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Hand)
            ToolStripStatusLabel1.Text = "Clipboard Monitor Deactivated ..."
        Else
            ' The clipboard is cleared again on activation, including any data that is not text,
            ' so the monitor starts from an empty clipboard.
            Clipboard.Clear()
            Timer1.Enabled = True
            ToolStripButton4.ToolTipText = "Turn Clipboard Monitor Off"
            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
            ToolStripStatusLabel1.Text = "Clipboard Monitor Activated ..."
        End If

    End Sub

End Class
