' Editing, formatting, find-and-replace and printing handlers for the form all act on the one rich
' text control, RichTextBoxPrintCtrl1, and the formatting handlers mark edits by setting
' txtChanged. The Find button and Find Next share the search state in FirstCharacter and Find, so
' each click continues from the last match. KeyUp and MouseUp read the selection's font back into
' the toolbar pictures, the font-name box and the size button. The italic and underline buttons
' work the other way, rebuilding the selection's font from three flags. Printing runs through
' PrintDocument1: BeginPrint resets checkPrint, and each PrintPage passes it to the control's
' Print method until the whole text is laid out. Each non-empty handler starts with On Error
' Resume Next, so a failing statement is skipped and the rest still run.
Partial Public Class UI
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents RichTextBoxPrintCtrl1 As RichTextBoxPrintCtrl.RichTextBoxPrintCtrl.RichTextBoxPrintCtrl
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog

    ''' <summary>
    ''' Set to True by the formatting, size, indent and tab handlers below. It is public, so code
    ''' outside this class can read or clear it.
    ''' </summary>
    Public txtChanged As Boolean
    ''' <summary>
    ''' FirstCharacter keeps the position of the last match between clicks, -1 while there is none,
    ''' and Find holds the last search term.
    ''' </summary>
    Private FirstCharacter As Integer = -1, Find As String, GraphicsPath As String
    ''' <summary>
    ''' checkPrint is the character position where the next printed page starts. The three font
    ''' flags are scratch values that the italic and underline buttons rebuild on each click.
    ''' </summary>
    Private checkPrint As Integer, FontUnderlined As Boolean, FontItalics As Boolean, FontBold As Boolean
    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        On Error Resume Next
        ToolStripDropDownButton1.Text = "20" : txtChanged = True
        ' The size button's text is converted to a Single for the new Font. The font name is kept,
        ' but the two-argument constructor gives a regular style, so bold, italic or underline on
        ' the selection is dropped. If the selection mixes fonts, SelectionFont is Nothing and the
        ' constructor throws. The error is skipped and the selection is left as it was, but the
        ' button text and txtChanged have already changed.
        RichTextBoxPrintCtrl1.SelectionFont _
          = New System.Drawing.Font(RichTextBoxPrintCtrl1.SelectionFont.Name, ToolStripDropDownButton1.Text)
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        On Error Resume Next
        ToolStripDropDownButton1.Text = "24" : txtChanged = True
        ' Works the same way as the 20-point item, using 24.
        RichTextBoxPrintCtrl1.SelectionFont _
          = New System.Drawing.Font(RichTextBoxPrintCtrl1.SelectionFont.Name, ToolStripDropDownButton1.Text)
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        On Error Resume Next
        ToolStripDropDownButton1.Text = "36" : txtChanged = True
        ' Works the same way as the 20-point item, using 36.
        RichTextBoxPrintCtrl1.SelectionFont _
          = New System.Drawing.Font(RichTextBoxPrintCtrl1.SelectionFont.Name, ToolStripDropDownButton1.Text)
    End Sub

    Private Sub FindToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindToolStripMenuItem.Click
        On Error Resume Next
        ' Switches the find-and-replace panel on and off.
        If Panel1.Visible = False Then
            ' Setting Dock to Top and then back to Fill makes the text box lay out again, so it
            ' fills the space left once the panel is visible.
            RichTextBoxPrintCtrl1.Dock = DockStyle.Top : Panel1.Visible = True : RichTextBoxPrintCtrl1.Dock = DockStyle.Fill
        Else
            Panel1.Visible = False : RichTextBoxPrintCtrl1.Dock = DockStyle.Fill
        End If
    End Sub

    Private Sub FindNextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindNextToolStripMenuItem.Click
        On Error Resume Next
        ' Find is empty until the Find or Replace button has stored a search term, so there is
        ' nothing to repeat yet.
        If Find = "" Then Exit Sub
        ' Moving past the length of the last search keeps Find from matching the same place again.
        ' A match at 10 for "abc" makes the next search start at 13. With no last match, or when
        ' the text has become too short for that, the search starts at the top.
        If FirstCharacter < 0 Or FirstCharacter + Len(Find) > Len(RichTextBoxPrintCtrl1.Text) Then FirstCharacter = 0 Else FirstCharacter = FirstCharacter + Len(Find)
        ' Find returns -1 when nothing more matches, so the next click starts at the top again.
        FirstCharacter = RichTextBoxPrintCtrl1.Find(Find, FirstCharacter, Len(RichTextBoxPrintCtrl1.Text), RichTextBoxFinds.None)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' The new term replaces the old one, but FirstCharacter is not reset. A last match of
        ' "abc" at 10 followed by a new term "de" starts the search at 12.
        Find = TextBox1.Text
        ' The placeholder shown in the empty box counts as no input.
        If (Find = "") Or Find = "[Find or replace what ... ]" Then Exit Sub
        If FirstCharacter < 0 Or FirstCharacter + Len(Find) > Len(RichTextBoxPrintCtrl1.Text) Then FirstCharacter = 0 Else FirstCharacter = FirstCharacter + Len(Find)
        ' Find with a start and an end selects the match and returns its position, or -1 when
        ' nothing matches. The next click then starts again from the top.
        FirstCharacter = RichTextBoxPrintCtrl1.Find(Find, FirstCharacter, Len(RichTextBoxPrintCtrl1.Text), RichTextBoxFinds.None)
        ' Focus goes back to the text so the selected match is visible.
        RichTextBoxPrintCtrl1.Focus()
    End Sub

    Private Sub TextBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        On Error Resume Next
        ' Selecting everything on entry lets a new term overwrite the old one or the placeholder
        ' in one go.
        TextBox1.SelectAll()
    End Sub

    Private Sub TextBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDown
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        ' The replacement box must hold real text. The placeholder counts as empty.
        If (TextBox2.Text = "") Or (TextBox2.Text = "[Replace with ... ]") Then Exit Sub
        ' Every occurrence is replaced in place, case-sensitively, so the note keeps its formatting.
        ' Each next search starts after the text just put in.
        Dim Found As Integer = RichTextBoxPrintCtrl1.Find(TextBox1.Text, 0, RichTextBoxPrintCtrl1.TextLength, RichTextBoxFinds.MatchCase)
        ' Starting each search after the inserted text keeps a replacement that contains the
        ' search term, such as "a" with "aa", from being found again and again. In "a cat sat",
        ' replacing "cat" with "dog" finds 2, and the next search starts at 5.
        Do While Found >= 0 And TextBox1.Text <> ""
            RichTextBoxPrintCtrl1.SelectedText = TextBox2.Text
            Found = RichTextBoxPrintCtrl1.Find(TextBox1.Text, Found + Len(TextBox2.Text), RichTextBoxPrintCtrl1.TextLength, RichTextBoxFinds.MatchCase)
        Loop
    End Sub

    Private Sub TextBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub

    Private Sub TextBox2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseDown
        On Error Resume Next
        TextBox2.SelectAll()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        ' TextBox3 mirrors the combo box's choice and is not edited directly.
        TextBox3.Text = ComboBox1.Text
    End Sub

    Private Sub TextBox3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        On Error Resume Next
        ' Focus is passed on to the combo box, so TextBox3 can't take typing.
        ComboBox1.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Any existing selection is replaced as it is, whether or not it matches the search box.
        ' The search runs only when nothing is selected.
        If Len(RichTextBoxPrintCtrl1.SelectedText) < 1 Then
            Find = TextBox1.Text
            If Find = "" Or Find = "[Find or replace what ... ]" Then
                ' The message is shown in CustomDialog with two of its buttons hidden and the
                ' third labelled OK. The search box is then reset to its placeholder.
                CustomDialog.TextBox1.Font = New System.Drawing.Font(CustomDialog.TextBox1.Font.Name, 12)
                CustomDialog.TextBox1.Text = "I'm sorry please insert the word or phrase to replace and then try again ..."
                CustomDialog.Button1.Visible = False : CustomDialog.Button2.Visible = False : CustomDialog.Button3.Text = "OK" : CustomDialog.Show() : TextBox1.Text = "[Find or replace what ... ]" : Exit Sub
            ElseIf TextBox2.Text = "" Or TextBox2.Text = "[Replace with ... ]" Then
                ' Same message as above, shown when the replacement text is missing. The
                ' replacement box is reset instead.
                CustomDialog.TextBox1.Font = New System.Drawing.Font(CustomDialog.TextBox1.Font.Name, 12)
                CustomDialog.TextBox1.Text = "I'm sorry please insert the word or phrase to replace and then try again ..."
                CustomDialog.Button1.Visible = False : CustomDialog.Button2.Visible = False : CustomDialog.Button3.Text = "OK" : CustomDialog.Show() : TextBox2.Text = "[Replace with ... ]" : Exit Sub
            End If
            ' Find(string) selects the match when it finds one. When it finds nothing, nothing is
            ' replaced.
            If RichTextBoxPrintCtrl1.Find(Find) < 0 Then Exit Sub
        End If
        ' This check is needed for the path where text was already selected, because that path
        ' skips the checks above.
        If TextBox2.Text = "" Or TextBox2.Text = "[Replace with ... ]" Then Exit Sub
        RichTextBoxPrintCtrl1.SelectedText = TextBox2.Text
    End Sub

    Private Sub CustomToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomToolStripMenuItem2.Click
        On Error Resume Next
        ' The dialog is seeded with the current font. If the user cancels, nothing changes.
        FontDialog1.Font = RichTextBoxPrintCtrl1.SelectionFont
        If FontDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        RichTextBoxPrintCtrl1.SelectionFont = FontDialog1.Font
        ' The font name box and size button are updated to match the font just chosen.
        ToolStripComboBox1.Text = FontDialog1.Font.Name : ToolStripDropDownButton1.Text = FontDialog1.Font.Size
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        On Error Resume Next
        txtChanged = True
        ' SelectionFont is Nothing when the selection mixes fonts. Then no style changes, though
        ' txtChanged is already True.
        If RichTextBoxPrintCtrl1.SelectionFont IsNot Nothing Then
            Dim CurrentFont As System.Drawing.Font = RichTextBoxPrintCtrl1.SelectionFont
            Dim newFontStyle As System.Drawing.FontStyle
            ' FontItalics takes the opposite of the selection's italic state, which toggles it.
            ' The button picture switches between its plain and pressed files to match.
            If RichTextBoxPrintCtrl1.SelectionFont.Italic = True Then
                FontItalics = False
                ToolStripButton8.Image = New Bitmap(GraphicsPath & "italic.ico")
            Else
                FontItalics = True
                ToolStripButton8.Image = New Bitmap(GraphicsPath & "italic_d.bmp")
            End If
            ' Underline and bold are copied unchanged, so only italic flips.
            If RichTextBoxPrintCtrl1.SelectionFont.Underline = True Then
                FontUnderlined = True
            Else
                FontUnderlined = False
            End If
            If RichTextBoxPrintCtrl1.SelectionFont.Bold = True Then
                FontBold = True
            Else
                FontBold = False
                ToolStripButton7.Image = New Bitmap(GraphicsPath & "bold.ico")
            End If
            ' The three flags are combined into one FontStyle value. For example, bold, not italic
            ' and underlined gives Bold Or Underline.
            If FontBold = True And FontItalics = True And FontUnderlined = True Then
                newFontStyle = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline
            ElseIf FontBold = True And FontItalics = True And FontUnderlined = False Then
                newFontStyle = FontStyle.Bold Or FontStyle.Italic
            ElseIf FontBold = True And FontItalics = False And FontUnderlined = True Then
                newFontStyle = FontStyle.Bold Or FontStyle.Underline
            ElseIf FontBold = True And FontItalics = False And FontUnderlined = False Then
                newFontStyle = FontStyle.Bold
            ElseIf FontBold = False And FontItalics = True And FontUnderlined = True Then
                newFontStyle = FontStyle.Italic Or FontStyle.Underline
            ElseIf FontBold = False And FontItalics = True And FontUnderlined = False Then
                newFontStyle = FontStyle.Italic
            ElseIf FontBold = False And FontItalics = False And FontUnderlined = True Then
                newFontStyle = FontStyle.Underline
            ElseIf FontBold = False And FontItalics = False And FontUnderlined = False Then
                newFontStyle = FontStyle.Regular
            Else
                MsgBox(FontBold & " - " & FontItalics & " - " & FontUnderlined)
            End If
            ' A new Font keeps the family and size and changes only the style. It is applied to
            ' the whole selection.
            RichTextBoxPrintCtrl1.SelectionFont = New System.Drawing.Font(CurrentFont.FontFamily, CurrentFont.Size, newFontStyle)
        End If
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        On Error Resume Next
        txtChanged = True
        ' Works the same way as the italic button, except that here underline is the flag that
        ' flips.
        If RichTextBoxPrintCtrl1.SelectionFont IsNot Nothing Then
            Dim CurrentFont As System.Drawing.Font = RichTextBoxPrintCtrl1.SelectionFont
            Dim newFontStyle As System.Drawing.FontStyle
            If RichTextBoxPrintCtrl1.SelectionFont.Italic = True Then
                FontItalics = True
            Else
                FontItalics = False
            End If
            ' FontUnderlined takes the opposite of the current underline state, and the underline
            ' picture switches to match.
            If RichTextBoxPrintCtrl1.SelectionFont.Underline = True Then
                FontUnderlined = False : ToolStripButton9.Image = New Bitmap(GraphicsPath & "underlne.ico")
            Else
                FontUnderlined = True : ToolStripButton9.Image = New Bitmap(GraphicsPath & "underlne_d.bmp")
            End If
            If RichTextBoxPrintCtrl1.SelectionFont.Bold = True Then
                FontBold = True
            Else
                FontBold = False
            End If
            If FontBold = True And FontItalics = True And FontUnderlined = True Then
                newFontStyle = FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline
            ElseIf FontBold = True And FontItalics = True And FontUnderlined = False Then
                newFontStyle = FontStyle.Bold Or FontStyle.Italic
            ElseIf FontBold = True And FontItalics = False And FontUnderlined = True Then
                newFontStyle = FontStyle.Bold Or FontStyle.Underline
            ElseIf FontBold = True And FontItalics = False And FontUnderlined = False Then
                newFontStyle = FontStyle.Bold
            ElseIf FontBold = False And FontItalics = True And FontUnderlined = True Then
                newFontStyle = FontStyle.Italic Or FontStyle.Underline
            ElseIf FontBold = False And FontItalics = True And FontUnderlined = False Then
                newFontStyle = FontStyle.Italic
            ElseIf FontBold = False And FontItalics = False And FontUnderlined = True Then
                newFontStyle = FontStyle.Underline
            ElseIf FontBold = False And FontItalics = False And FontUnderlined = False Then
                newFontStyle = FontStyle.Regular
            Else
                MsgBox(FontBold & " - " & FontItalics & " - " & FontUnderlined)
            End If
            ' Only the underline part of the style changes. Italic and bold are kept as read
            ' above.
            RichTextBoxPrintCtrl1.SelectionFont = New System.Drawing.Font(CurrentFont.FontFamily, CurrentFont.Size, newFontStyle)
        End If
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        On Error Resume Next
        txtChanged = True
        ' The dialog opens on the selection's current color. A cancelled ColorDialog keeps its
        ' Color, so the same color is written back.
        ColorDialog1.Color = RichTextBoxPrintCtrl1.SelectionColor
        ColorDialog1.ShowDialog()
        RichTextBoxPrintCtrl1.SelectionColor = ColorDialog1.Color
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        On Error Resume Next
        txtChanged = True
        ' SelectionAlignment applies to every paragraph the selection touches, or to the caret's
        ' paragraph when nothing is selected.
        RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        On Error Resume Next
        txtChanged = True
        RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        On Error Resume Next
        txtChanged = True
        RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    Private Sub UI_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        ' Each resize puts the width back to 725, so only the height can change.
        Width = 725
    End Sub

    Private Sub RichTextBoxPrintCtrl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBoxPrintCtrl1.DoubleClick
    End Sub

    Private Sub RichTextBoxPrintCtrl1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RichTextBoxPrintCtrl1.KeyPress
    End Sub

    Private Sub RichTextBoxPrintCtrl1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RichTextBoxPrintCtrl1.KeyUp
        On Error Resume Next
        ' Releasing Tab inserts a tab character in place of the selection.
        If e.KeyCode = Keys.Tab Then RichTextBoxPrintCtrl1.SelectedText = vbTab : txtChanged = True
        ' The bold, italic and underline pictures show the pressed file when the caret's font has
        ' that style. With a mixed-font selection these lines throw and are skipped, so the
        ' pictures keep their old state.
        If RichTextBoxPrintCtrl1.SelectionFont.Bold = True Then ToolStripButton7.Image = New Bitmap(GraphicsPath & "bold_d.bmp") Else ToolStripButton7.Image = New Bitmap(GraphicsPath & "bold.ico")
        If RichTextBoxPrintCtrl1.SelectionFont.Italic = True Then ToolStripButton8.Image = New Bitmap(GraphicsPath & "italic_d.bmp") Else ToolStripButton8.Image = New Bitmap(GraphicsPath & "italic.ico")
        If RichTextBoxPrintCtrl1.SelectionFont.Underline = True Then ToolStripButton9.Image = New Bitmap(GraphicsPath & "underlne_d.bmp") Else ToolStripButton9.Image = New Bitmap(GraphicsPath & "underlne.ico")
        ' Keeps the font dialog's color in step with the text at the caret.
        FontDialog1.Color = RichTextBoxPrintCtrl1.SelectionColor
        ToolStripComboBox1.Text = RichTextBoxPrintCtrl1.SelectionFont.Name
        ' The size is shown as text, so 12 becomes "12" and 10.5 becomes "10.5" in the current
        ' culture.
        ToolStripDropDownButton1.Text = RichTextBoxPrintCtrl1.SelectionFont.Size.ToString
    End Sub

    Private Sub RichTextBoxPrintCtrl1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RichTextBoxPrintCtrl1.MouseDoubleClick
    End Sub

    Private Sub RichTextBoxPrintCtrl1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RichTextBoxPrintCtrl1.MouseUp
        On Error Resume Next
        ' Does the same toolbar refresh as KeyUp, so clicking into text also updates the buttons.
        If RichTextBoxPrintCtrl1.SelectionFont.Bold = True Then ToolStripButton7.Image = New Bitmap(GraphicsPath & "bold_d.bmp") Else ToolStripButton7.Image = New Bitmap(GraphicsPath & "bold.ico")
        If RichTextBoxPrintCtrl1.SelectionFont.Italic = True Then ToolStripButton8.Image = New Bitmap(GraphicsPath & "italic_d.bmp") Else ToolStripButton8.Image = New Bitmap(GraphicsPath & "italic.ico")
        If RichTextBoxPrintCtrl1.SelectionFont.Underline = True Then ToolStripButton9.Image = New Bitmap(GraphicsPath & "underlne_d.bmp") Else ToolStripButton9.Image = New Bitmap(GraphicsPath & "underlne.ico")
        FontDialog1.Color = RichTextBoxPrintCtrl1.SelectionColor : ToolStripComboBox1.Text = RichTextBoxPrintCtrl1.SelectionFont.Name : ToolStripDropDownButton1.Text = RichTextBoxPrintCtrl1.SelectionFont.Size.ToString
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        On Error Resume Next
        ' Follows the same pattern as the text color button, but for the highlight behind the
        ' text.
        ColorDialog1.Color = RichTextBoxPrintCtrl1.SelectionBackColor : ColorDialog1.ShowDialog() : RichTextBoxPrintCtrl1.SelectionBackColor = ColorDialog1.Color
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        On Error Resume Next
        txtChanged = True
        With RichTextBoxPrintCtrl1
            ' Cycles the indent through 0, 40, 80, 120 and 160 pixels. Any other value, including
            ' 160 itself or an indent such as 25, goes back to 0.
            If .SelectionIndent = 0 Then
                .SelectionIndent = 40
            ElseIf .SelectionIndent = 40 Then
                .SelectionIndent = 80
            ElseIf .SelectionIndent = 80 Then
                .SelectionIndent = 120
            ElseIf .SelectionIndent = 120 Then
                .SelectionIndent = 160
            Else
                .SelectionIndent = 0
            End If
        End With
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        On Error Resume Next
        ' The form stops being topmost before the preview opens and is not set back here.
        TopMost = False
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        On Error Resume Next
        ' BeginPrint runs at the start of every print or preview job, so each job starts again at
        ' character 0.
        checkPrint = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error Resume Next
        ' The value returned by Print becomes the start of the next page. If it returns 1800 for a
        ' 5000-character note, another page is asked for, and the next PrintPage call starts at
        ' 1800.
        checkPrint = RichTextBoxPrintCtrl1.Print(checkPrint, RichTextBoxPrintCtrl1.TextLength, e)
        If checkPrint < RichTextBoxPrintCtrl1.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub PageSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        On Error Resume Next
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        On Error Resume Next
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' Printing runs only when the dialog is confirmed. PrintDocument.Print raises
            ' BeginPrint once and then PrintPage for each page.
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub TimeStampToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeStampToolStripMenuItem.Click
        On Error Resume Next
        ' DateString and TimeString give the system date as mm-dd-yyyy and the time as hh:mm:ss.
        ' The stamp and a line break replace the selection.
        RichTextBoxPrintCtrl1.SelectedText = DateString & ": " & TimeString & vbNewLine
    End Sub

    Private Sub RichTextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.GotFocus
        On Error Resume Next
        ' Focus given to RichTextBox1 is passed on to the editing control.
        RichTextBoxPrintCtrl1.Focus()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        On Error Resume Next
        ' GetText takes plain text only, returning an empty string when the clipboard holds no
        ' text. Pasted text therefore takes the formatting at the caret.
        RichTextBoxPrintCtrl1.SelectedText = Clipboard.GetText
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        On Error Resume Next
        ' Clipboard.SetText throws on an empty string, or when the clipboard cannot be set. The
        ' selection is then kept, so no text is lost.
        Clipboard.SetText(RichTextBoxPrintCtrl1.SelectedText)
        If Err.Number = 0 Then RichTextBoxPrintCtrl1.SelectedText = ""
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        On Error Resume Next
        ' With no selection, the one character after the caret is selected and removed. At the end
        ' of the text there is nothing to remove. In this single-line If, both statements after
        ' Else belong to the Else part.
        If RichTextBoxPrintCtrl1.SelectedText <> "" Then RichTextBoxPrintCtrl1.SelectedText = "" Else RichTextBoxPrintCtrl1.SelectionLength = 1 : RichTextBoxPrintCtrl1.SelectedText = ""
    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        On Error Resume Next
        ' Undo and Redo use the control's own undo history.
        RichTextBoxPrintCtrl1.Undo()
    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        On Error Resume Next
        RichTextBoxPrintCtrl1.Redo()
    End Sub

    Private Sub IndentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndentToolStripMenuItem.Click
        On Error Resume Next
        txtChanged = True
        ' Uses the same 0 to 160 indent cycle as the toolbar indent button.
        With RichTextBoxPrintCtrl1
            If .SelectionIndent = 0 Then
                .SelectionIndent = 40
            ElseIf .SelectionIndent = 40 Then
                .SelectionIndent = 80
            ElseIf .SelectionIndent = 80 Then
                .SelectionIndent = 120
            ElseIf .SelectionIndent = 120 Then
                .SelectionIndent = 160
            Else
                .SelectionIndent = 0
            End If
        End With
    End Sub

    Private Sub ViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewToolStripMenuItem.Click
        On Error Resume Next
        ' Hiding the menu, toolbar and status bar together also shows the Hotkeys form. Showing
        ' them again closes it.
        If MenuStrip1.Visible = True Then
            MenuStrip1.Visible = False : ToolStrip1.Visible = False : StatusStrip1.Visible = False : Hotkeys.Show()
        Else
            MenuStrip1.Visible = True : ToolStrip1.Visible = True : StatusStrip1.Visible = True : Hotkeys.Close()
        End If
    End Sub
End Class
