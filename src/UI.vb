' Runs the main note window: a rich text box that can be filled from the clipboard, formatted from
' toolbar and menu items, and saved as .cnf files under a Notes folder beside the executable.
' Timer1 acts as a clipboard monitor: each tick pastes whatever text or image it finds and then
' clears the clipboard. The monitor button turns it on and off, and Copy turns it off. Formatting
' handlers set the shared txtChanged flag, and Exit and FormClosing read it to decide whether to
' offer a save; FName and NotesPath tell those prompts which file is current. Load sets NotesPath,
' registers the form in Collection.Forms and fills the font list. Font-size items store the size
' in ToolStripDropDownButton1, and the font-name combo reads it back when it builds a new
' selection font.
Partial Public Class UI
    Inherits System.Windows.Forms.Form

    Friend WithEvents IndentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BoldToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItalicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnderlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlignLeftToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignCenterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignRightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BulletListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents HighlightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubmitFeedbackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToggleCaptureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents TakeSnapshotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' p holds the process started for a clicked link. PermitChange is set when the font combo
    ''' opens its list and cleared after one font is applied, so combo text changes made while it is
    ''' False are ignored.
    ''' </summary>
    Private p As Process, PermitChange As Boolean

    Private Sub RichTextBoxPrintCtrl1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles RichTextBoxPrintCtrl1.LinkClicked

        On Error Resume Next

        'Use the IExplore.exe to open the link in IE browser
        p = System.Diagnostics.Process.Start("IExplore.exe", e.LinkText)

        ' The window is minimised after each link click, whether or not the browser started,
        ' because errors from Process.Start are passed over.
        Me.WindowState = FormWindowState.Minimized

    End Sub

    ''' <summary>
    ''' Hands the path to the shell, which opens it with its associated program. Returns True when
    ''' Process.Start raised no exception and False otherwise, so a missing file or unknown type
    ''' comes back as False instead of an error.
    ''' </summary>
    Public Function OpenDocument(ByVal DocName As String) As Boolean

        Try

            Process.Start(DocName)

            OpenDocument = True

        Catch

            OpenDocument = False

        End Try

    End Function


    ''' <summary>
    ''' Appends to ToolStripComboBox1 the name of each installed family that has a bold style and
    ''' skips the rest. For example, with three families where one lacks bold, two names are added.
    ''' Items are only appended, so the caller clears the list first, as UI_Load does.
    ''' </summary>
    Public Sub ListFonts()

        'error handling
        On Error Resume Next

        Dim Fams() As FontFamily

        Dim Fam As FontFamily

        Dim FontCount As Integer

        Fams = FontFamily.Families()

        For FontCount = 0 To Fams.Length - 1

            Fam = Fams(FontCount)

            If Not Fam.IsStyleAvailable(FontStyle.Bold) Then

                Continue For

            End If

            ToolStripComboBox1.Items.Add(Fam.Name)

        Next

    End Sub

    ''' <summary>
    ''' One tick of the clipboard monitor. Text is tested first, and a text match returns straight
    ''' after pasting, so the image test is not reached in that tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        'error handling
        On Error Resume Next

        If Clipboard.ContainsText() Then

            RichTextBoxPrintCtrl1.Paste()

            ' Clearing after the paste is what stops every later tick from pasting the same
            ' content again.
            Clipboard.Clear()

            'set cursor to end
            RichTextBoxPrintCtrl1.SelectionStart = RichTextBoxPrintCtrl1.Text.Length
            RichTextBoxPrintCtrl1.ScrollToCaret()

            Return 'No more actions required

        End If

        If Clipboard.ContainsImage() Then

            ' An image is pasted at the current caret, and the caret is not moved to the end.
            RichTextBoxPrintCtrl1.Paste()

            Clipboard.Clear()

            Return

        End If

        If Clipboard.ContainsAudio() Then


        End If

    End Sub

    ''' <summary>
    ''' Pastes the clipboard into RichTextBox1 at its caret.
    ''' </summary>
    Private Sub AddImage()

        'error handling
        On Error Resume Next

        RichTextBox1.Paste()

    End Sub

    ''' <summary>
    ''' Toggles the clipboard monitor and updates the tooltip, the sound and the status label to
    ''' match the new state.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        'error handling
        On Error Resume Next

        ' Text already on the clipboard is discarded so the first tick does not paste something
        ' copied before the monitor was switched on.
        If Clipboard.GetText <> "" Then

            Clipboard.Clear()

        End If

        If Timer1.Enabled = True Then

            Timer1.Enabled = False

            Me.ToolStripButton4.ToolTipText = "Turn Clipboard Monitor On"

            ' Hand marks switching off and Asterisk marks switching on, the same pair used when
            ' Copy turns the monitor off.
            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Hand)

            Me.ToolStripStatusLabel1.Text = "Clipboard Monitor Deactivated ..."


        Else

            ' Clears the clipboard again regardless of its format, so images are discarded too and
            ' only content copied after this point is captured.
            Clipboard.Clear()

            Timer1.Enabled = True

            Me.ToolStripButton4.ToolTipText = "Turn Clipboard Monitor Off"

            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)

            Me.ToolStripStatusLabel1.Text = "Clipboard Monitor Activated ..."


        End If

        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Offers a save only when txtChanged is set and the note has text, so an empty note closes
    ''' without a prompt.
    ''' </summary>
    Private Sub UI_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'error handling
        On Error Resume Next


        ' A save that is cancelled or fails sets e.Cancel, so the form stays open with the note.
        Dim response As Integer = 0

        'If user wants save before
        If txtChanged And Len(RichTextBoxPrintCtrl1.Text) > 0 Then

            'If current file is CNF file then
            If InStr(FName, ".cnf") > 0 Then

                ' A file counts as a note when ".cnf" appears anywhere in FName. Replace strips
                ' the Notes folder from the prompt: FName "C:\App\Notes\a.cnf" with NotesPath
                ' "C:\App\Notes" is shown as "a.cnf".
                response = MsgBox("Do you want to save changes made to """ & Replace(FName, NotesPath & "\", "") & """ before continuing?", MsgBoxStyle.YesNo)

            Else
                'If current file is new file then
                response = MsgBox("Do you want to save changes made to the current file before continuing?", MsgBoxStyle.YesNo)

            End If

            'Check if user wants to save changes
            If response = MsgBoxResult.Yes Then

                'Save Changes
                If Not SaveFile() Then e.Cancel = True : Exit Sub

            Else


            End If

        End If

        ' Unregisters this form, which UI_Load added, and then removes the remaining entries of
        ' Collection.Forms.
        Collection.Forms.Remove(Me)

        For Each f As Form In Collection.Forms

            Collection.Forms.Remove(f)

        Next

    End Sub

    Private Sub UI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'error handling
        On Error Resume Next

        ' Registration here is paired with the removal in UI_FormClosing.
        Collection.Forms.Add(Me)

        ' Notes live in a Notes folder under the executable's folder. Exit creates it on demand
        ' and the save prompts strip it from file names.
        NotesPath = Application.StartupPath & "\Notes"

        'init settings
        Me.Text = "Clip Notes - Untitled"

        Me.ToolStripStatusLabel1.Text = "Clipboard Monitor Deactivated ..."

        RichTextBoxPrintCtrl1.SelectionIndent = 0

        'set up display of font types
        ToolStripComboBox1.Items.Clear()

        ListFonts()

        'set right margin
        RichTextBoxPrintCtrl1.RightMargin = 555

        RichTextBoxPrintCtrl1.Focus()

    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click

        'error handling
        On Error Resume Next

        OpenFile()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        'error handling
        On Error Resume Next

        OpenFile()

    End Sub

    ''' <summary>
    ''' The save time and Timer2 are updated only when SaveFile reports success; a cancelled or
    ''' failed save leaves the status bar as it was.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        'error handling
        On Error Resume Next

        If Not SaveFile() Then Exit Sub

        Timer2.Enabled = True

        Me.ToolStripStatusLabel2.Text = "Last saved @ " & TimeOfDay

    End Sub

    ''' <summary>
    ''' Same steps as the save toolbar button, so the menu and the button behave identically.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click

        'error handling
        On Error Resume Next

        If Not SaveFile() Then Exit Sub

        Timer2.Enabled = True

        Me.ToolStripStatusLabel2.Text = "Last saved @ " & TimeOfDay

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        'error handling
        On Error Resume Next

        CreateNewFile()

    End Sub

    ''' <summary>
    ''' Saves with its own logic instead of SaveFile. If FName already names a .cnf file, it writes
    ''' there directly. Otherwise it makes sure the Notes folder exists and asks for a name, and it
    ''' writes only if the chosen name contains ".cnf". Cancelling the dialog leaves FName empty and
    ''' returns with the window still open.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Dim Response As Integer = 0

        'error handling
        On Error Resume Next

        'If user made changes then 
        If txtChanged And Len(RichTextBoxPrintCtrl1.Text) > 0 Then

            'Ask user if he needs to save
            Response = MsgBox("Do you want to save the current file before continuing?", MsgBoxStyle.YesNo)

            'If user wants to save then save
            If Response = MsgBoxResult.Yes Then

                'If existing CNF is being saved then
                If InStr(FName, ".cnf") > 0 Then

                    'Then save the file
                    RichTextBoxPrintCtrl1.SaveFile(FName)

                Else

                    'If no directory then init
                    If My.Computer.FileSystem.DirectoryExists(NotesPath) = False Then

                        'then create it!
                        My.Computer.FileSystem.CreateDirectory(NotesPath)

                    End If

                    ' Set the initial directory.
                    SaveFileDialog1.InitialDirectory = NotesPath

                    'Show dialog to user
                    SaveFileDialog1.ShowDialog()

                    'Update the FName with the correct filename
                    FName = SaveFileDialog1.FileName

                    'Save file if CNF file is detected
                    If InStr(FName, ".cnf") > 0 Then

                        'Then save the file
                        RichTextBoxPrintCtrl1.SaveFile(FName)

                    Else

                        'Stay open, because user clicked cancel/no instance of cnf found
                        Exit Sub

                    End If

                End If

            Else

            End If

        End If

        ' A failed save is shown and keeps the program open. Otherwise the form closes, and
        ' FormClosing does not ask again.
        If Err.Number <> 0 Then MsgBox(Err.Description, MsgBoxStyle.Exclamation) : Exit Sub

        txtChanged = False

        Close()

    End Sub

    Private Sub AboutClipNotesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutClipNotesToolStripMenuItem.Click

        'error handling
        On Error Resume Next

        AboutBox1.Show()

    End Sub

    ''' <summary>
    ''' Blanking FName and the dialog's FileName means the save runs with no current file and no
    ''' suggested name. Unlike Save, it does not write the save time to the status bar.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click

        'error handling
        On Error Resume Next

        'Clear the current filename
        FName = ""

        SaveFileDialog1.FileName = ""

        'Save The file
        If Not SaveFile() Then Exit Sub

        Timer2.Enabled = True

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        'error handling
        On Error Resume Next

        Options.Show()

    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click

        'error handling
        On Error Resume Next

        CreateNewFile()

    End Sub

    ''' <summary>
    ''' Flips WordWrap each time. With wrapping off, lines extend past the 555-pixel margin set at
    ''' load.
    ''' </summary>
    Private Sub WordWrapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WordWrapToolStripMenuItem.Click

        'error handling
        On Error Resume Next

        If RichTextBoxPrintCtrl1.WordWrap = True Then

            RichTextBoxPrintCtrl1.WordWrap = False

        Else

            RichTextBoxPrintCtrl1.WordWrap = True

        End If


    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click

        'error handling
        On Error Resume Next

        RichTextBoxPrintCtrl1.SelectAll()

    End Sub

    ''' <summary>
    ''' The monitor is turned off first; otherwise the next tick would paste the copied text
    ''' straight back into the note and then clear the clipboard.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click

        'error handling
        On Error Resume Next

        'Turn off clipboard monitor
        If Timer1.Enabled = True Then

            Timer1.Enabled = False

            Me.ToolStripButton4.ToolTipText = "Turn Clipboard Monitor On"

            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Hand)

            Me.ToolStripStatusLabel1.Text = "Clipboard Monitor Deactivated ..."

        End If

        'IF the Rich text box has the focus then
        If RichTextBoxPrintCtrl1.Focused = True Then

            ' Copies from whichever of the three controls has focus, and does nothing when none
            ' does. With an empty selection, SetText raises an error that On Error Resume Next
            ' passes over, leaving the clipboard unchanged.
            Clipboard.SetText(RichTextBoxPrintCtrl1.SelectedText)

        ElseIf TextBox1.Focused = True Then

            Clipboard.SetText(TextBox1.SelectedText)

        ElseIf TextBox2.Focused = True Then

            Clipboard.SetText(TextBox2.SelectedText)

        Else

            'Do nothing

        End If

    End Sub

    ''' <summary>
    ''' The dialog's result is not checked. Cancelling writes back the font the dialog was loaded
    ''' with, which leaves the box unchanged.
    ''' </summary>
    Private Sub FontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontToolStripMenuItem.Click

        'error handling
        On Error Resume Next

        FontDialog1.Font = RichTextBoxPrintCtrl1.Font

        FontDialog1.ShowDialog()

        RichTextBoxPrintCtrl1.Font = FontDialog1.Font

    End Sub

    ''' <summary>
    ''' Same pattern as the Font menu item, but applied to the selection only.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'error handling
        On Error Resume Next

        FontDialog1.Font = RichTextBoxPrintCtrl1.SelectionFont

        FontDialog1.ShowDialog()

        RichTextBoxPrintCtrl1.SelectionFont = FontDialog1.Font

    End Sub

    ''' <summary>
    ''' SelectionFont is Nothing when the selection spans more than one font, and then nothing
    ''' changes. Otherwise the whole style is replaced by Regular or Bold. A bold italic selection
    ''' therefore becomes plain Regular, and an italic one becomes Bold without italic.
    ''' </summary>
    Private Sub BoldToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'error handling
        On Error Resume Next

        'make selected text bold
        If Not RichTextBoxPrintCtrl1.SelectionFont Is Nothing Then

            Dim currentFont As System.Drawing.Font = RichTextBoxPrintCtrl1.SelectionFont

            Dim newFontStyle As System.Drawing.FontStyle

            If RichTextBoxPrintCtrl1.SelectionFont.Bold = True Then

                newFontStyle = FontStyle.Regular

            Else

                newFontStyle = FontStyle.Bold

            End If

            RichTextBoxPrintCtrl1.SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)

        End If

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        'error handling
        On Error Resume Next

        'Apply Bullets to text box

        'Turn on modeflag
        txtChanged = True

        With RichTextBoxPrintCtrl1

            ' Puts 20 pixels between each bullet and its text.
            .BulletIndent = 20

            ' Adding a bullet moves an indent of 0 to 80 and an indent of 80 to 0, and keeps any
            ' other indent. Removing a bullet always resets the indent to 0, so a custom indent
            ' such as 40 is lost once the bullet is removed.
            If .SelectionBullet = False Then

                'If there are no indents selected then apply one

                If .SelectionIndent = 0 Then

                    .SelectionIndent = 80

                ElseIf .SelectionIndent = 80 Then

                    .SelectionIndent = 0

                End If

                RichTextBoxPrintCtrl1.SelectionBullet = True

            Else

                .SelectionBullet = False

                .SelectionIndent = 0

            End If

        End With

    End Sub

    Private Sub ToolStripComboBox1_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.DropDown

        'error handling
        On Error Resume Next

        ' Only opening the list arms the next TextChanged, so text changes while the list has not
        ' been opened do not restyle the selection.
        PermitChange = True

    End Sub

    Private Sub ToolStripComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.TextChanged

        'error handling
        On Error Resume Next

        If PermitChange Then

            txtChanged = True

            Dim selectedFontname As String = Me.ToolStripComboBox1.Text

            Dim selectedFontsize As String = Me.ToolStripDropDownButton1.Text

            ' The size comes from the size button's text, so "12" gives a 12-point font in the
            ' chosen family. If that text is not a number, CSng raises and the font is not
            ' applied. The next line still runs, so the flag is cleared either way.
            RichTextBoxPrintCtrl1.SelectionFont = New Font(selectedFontname, CSng(selectedFontsize))

            PermitChange = False

        End If

    End Sub

    ''' <summary>
    ''' Each size item stores its size in the size button so later font-name changes reuse it. It
    ''' then rebuilds the selection font from that text.
    ''' </summary>
    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click

        'error handling
        On Error Resume Next

        Me.ToolStripDropDownButton1.Text = "8"

        txtChanged = True

        ' New Font with only a name and size gives Regular style, so bold, italic and underline on
        ' the selection are dropped. When the selection mixes fonts, SelectionFont is Nothing and
        ' the font is not changed, but txtChanged has already been set.
        RichTextBoxPrintCtrl1.SelectionFont = New Font(RichTextBoxPrintCtrl1.SelectionFont.Name, CSng(Me.ToolStripDropDownButton1.Text))

    End Sub

    ''' <summary>
    ''' Same as the 8-point item, with 10 points.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click

        'error handling
        On Error Resume Next

        Me.ToolStripDropDownButton1.Text = "10"

        txtChanged = True

        RichTextBoxPrintCtrl1.SelectionFont = New Font(RichTextBoxPrintCtrl1.SelectionFont.Name, CSng(Me.ToolStripDropDownButton1.Text))


    End Sub

    ''' <summary>
    ''' Same as the 8-point item, with 11 points.
    ''' </summary>
    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click

        'error handling
        On Error Resume Next

        Me.ToolStripDropDownButton1.Text = "11"

        txtChanged = True

        RichTextBoxPrintCtrl1.SelectionFont = New Font(RichTextBoxPrintCtrl1.SelectionFont.Name, CSng(Me.ToolStripDropDownButton1.Text))


    End Sub

    ''' <summary>
    ''' Same as the 8-point item, with 12 points.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click

        'error handling
        On Error Resume Next

        Me.ToolStripDropDownButton1.Text = "12"

        txtChanged = True

        RichTextBoxPrintCtrl1.SelectionFont = New Font(RichTextBoxPrintCtrl1.SelectionFont.Name, CSng(Me.ToolStripDropDownButton1.Text))


    End Sub

    ''' <summary>
    ''' Same as the 8-point item, with 14 points.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click

        'error handling
        On Error Resume Next

        Me.ToolStripDropDownButton1.Text = "14"

        txtChanged = True

        RichTextBoxPrintCtrl1.SelectionFont = New Font(RichTextBoxPrintCtrl1.SelectionFont.Name, CSng(Me.ToolStripDropDownButton1.Text))

    End Sub

    ''' <summary>
    ''' Same as the 8-point item, with 16 points.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click

        'error handling
        On Error Resume Next

        Me.ToolStripDropDownButton1.Text = "16"

        txtChanged = True

        RichTextBoxPrintCtrl1.SelectionFont = New Font(RichTextBoxPrintCtrl1.SelectionFont.Name, CSng(Me.ToolStripDropDownButton1.Text))

    End Sub

    ''' <summary>
    ''' Same as the 8-point item, with 18 points, the largest size these handlers offer.
    ''' </summary>
    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click

        'error handling
        On Error Resume Next

        Me.ToolStripDropDownButton1.Text = "18"

        txtChanged = True

        RichTextBoxPrintCtrl1.SelectionFont = New Font(RichTextBoxPrintCtrl1.SelectionFont.Name, CSng(Me.ToolStripDropDownButton1.Text))


    End Sub

End Class
