<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UI
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PageSetupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RedoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FindToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FindNextToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TimeStampToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormatToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FontToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WordWrapToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ViewHelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HowDoIToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RegisterProductToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutClipNotesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripButton3 As ToolStripButton
    Friend WithEvents ToolStripButton5 As ToolStripButton
    Friend WithEvents ToolStripButton6 As ToolStripButton
    Friend WithEvents ToolStripButton10 As ToolStripButton
    Friend WithEvents ToolStripButton11 As ToolStripButton
    Friend WithEvents ToolStripButton12 As ToolStripButton
    Friend WithEvents ToolStripButton13 As ToolStripButton
    Friend WithEvents ToolStripButton14 As ToolStripButton
    Friend WithEvents ToolStripButton15 As ToolStripButton
    Friend WithEvents ToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As ToolStripMenuItem
    Friend WithEvents CustomToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents RichTextBox1 As RichTextBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.RichTextBoxPrintCtrl1 = New RichTextBoxPrintCtrl.RichTextBoxPrintCtrl.RichTextBoxPrintCtrl()
        Me.RichTextBox1 = New RichTextBox()
        Me.Timer1 = New Timer(components) With {.Interval = 500}
        Me.Timer2 = New Timer(components) With {.Interval = 100}
        Me.Timer3 = New Timer(components) With {.Interval = 100}
        Me.ErrorProvider1 = New ErrorProvider(components)
        Me.OpenFileDialog1 = New OpenFileDialog() With {.Filter = "Clip Notes (*.cnf)|*.cnf", .DefaultExt = "cnf"}
        Me.SaveFileDialog1 = New SaveFileDialog() With {.Filter = "Clip Notes (*.cnf)|*.cnf", .DefaultExt = "cnf"}
        Me.FontDialog1 = New FontDialog() With {.ShowColor = True}
        Me.ColorDialog1 = New ColorDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New PrintDialog() With {.Document = PrintDocument1}
        Me.PrintPreviewDialog1 = New PrintPreviewDialog() With {.Document = PrintDocument1}
        Me.PageSetupDialog1 = New PageSetupDialog() With {.Document = PrintDocument1}

        'File menu
        Me.NewToolStripMenuItem = New ToolStripMenuItem("&New", My.Resources._new) With {.ShortcutKeys = Keys.Control Or Keys.N}
        Me.OpenToolStripMenuItem = New ToolStripMenuItem("&Open...", My.Resources.open) With {.ShortcutKeys = Keys.Control Or Keys.O}
        Me.SaveToolStripMenuItem = New ToolStripMenuItem("&Save", My.Resources.save) With {.ShortcutKeys = Keys.Control Or Keys.S}
        Me.SaveAsToolStripMenuItem = New ToolStripMenuItem("Save &As...")
        Me.PageSetupToolStripMenuItem = New ToolStripMenuItem("Page Set&up...")
        Me.PrintPreviewToolStripMenuItem = New ToolStripMenuItem("Print Pre&view...")
        Me.PrintToolStripMenuItem = New ToolStripMenuItem("&Print...") With {.ShortcutKeys = Keys.Control Or Keys.P}
        Me.ExitToolStripMenuItem = New ToolStripMenuItem("E&xit")
        Me.FileToolStripMenuItem = New ToolStripMenuItem("&File", Nothing, NewToolStripMenuItem, OpenToolStripMenuItem, _
            SaveToolStripMenuItem, SaveAsToolStripMenuItem, New ToolStripSeparator(), PageSetupToolStripMenuItem, _
            PrintPreviewToolStripMenuItem, PrintToolStripMenuItem, New ToolStripSeparator(), ExitToolStripMenuItem)

        'Edit menu
        Me.UndoToolStripMenuItem = New ToolStripMenuItem("&Undo") With {.ShortcutKeys = Keys.Control Or Keys.Z}
        Me.RedoToolStripMenuItem = New ToolStripMenuItem("&Redo") With {.ShortcutKeys = Keys.Control Or Keys.Y}
        Me.CutToolStripMenuItem = New ToolStripMenuItem("Cu&t") With {.ShortcutKeys = Keys.Control Or Keys.X}
        Me.CopyToolStripMenuItem = New ToolStripMenuItem("&Copy") With {.ShortcutKeys = Keys.Control Or Keys.C}
        Me.PasteToolStripMenuItem = New ToolStripMenuItem("&Paste") With {.ShortcutKeys = Keys.Control Or Keys.V}
        Me.DeleteToolStripMenuItem = New ToolStripMenuItem("&Delete")
        Me.SelectAllToolStripMenuItem = New ToolStripMenuItem("Select &All") With {.ShortcutKeys = Keys.Control Or Keys.A}
        Me.FindToolStripMenuItem = New ToolStripMenuItem("&Find and Replace") With {.ShortcutKeys = Keys.Control Or Keys.F}
        Me.FindNextToolStripMenuItem = New ToolStripMenuItem("Find &Next") With {.ShortcutKeys = Keys.F3}
        Me.TimeStampToolStripMenuItem = New ToolStripMenuItem("Time &Stamp") With {.ShortcutKeys = Keys.F5}
        Me.EditToolStripMenuItem = New ToolStripMenuItem("&Edit", Nothing, UndoToolStripMenuItem, RedoToolStripMenuItem, _
            New ToolStripSeparator(), CutToolStripMenuItem, CopyToolStripMenuItem, PasteToolStripMenuItem, DeleteToolStripMenuItem, _
            New ToolStripSeparator(), SelectAllToolStripMenuItem, FindToolStripMenuItem, FindNextToolStripMenuItem, TimeStampToolStripMenuItem)

        'Format menu
        Me.FontToolStripMenuItem = New ToolStripMenuItem("&Font...")
        Me.WordWrapToolStripMenuItem = New ToolStripMenuItem("&Word Wrap")
        Me.IndentToolStripMenuItem = New ToolStripMenuItem("&Indent", My.Resources.Indent1)
        Me.ToolStripMenuItem6 = New ToolStripSeparator()
        Me.BoldToolStripMenuItem = New ToolStripMenuItem("&Bold", My.Resources.bold) With {.ShortcutKeys = Keys.Control Or Keys.B}
        Me.ItalicToolStripMenuItem = New ToolStripMenuItem("&Italic", My.Resources.italic) With {.ShortcutKeys = Keys.Control Or Keys.I}
        Me.UnderlineToolStripMenuItem = New ToolStripMenuItem("&Underline", My.Resources.underlne) With {.ShortcutKeys = Keys.Control Or Keys.U}
        Me.ToolStripMenuItem7 = New ToolStripSeparator()
        Me.AlignLeftToolStripMenuItem = New ToolStripMenuItem("Align &Left", My.Resources.left)
        Me.AlignCenterToolStripMenuItem = New ToolStripMenuItem("Align &Center", My.Resources.centre)
        Me.AlignRightToolStripMenuItem = New ToolStripMenuItem("Align &Right", My.Resources.right)
        Me.ToolStripMenuItem8 = New ToolStripSeparator()
        Me.BulletListToolStripMenuItem = New ToolStripMenuItem("Bullet Li&st", My.Resources.Bullet)
        Me.HighlightToolStripMenuItem = New ToolStripMenuItem("&Highlight", My.Resources.paint)
        Me.FormatToolStripMenuItem = New ToolStripMenuItem("F&ormat", Nothing, FontToolStripMenuItem, WordWrapToolStripMenuItem, IndentToolStripMenuItem, ToolStripMenuItem6, _
            BoldToolStripMenuItem, ItalicToolStripMenuItem, UnderlineToolStripMenuItem, ToolStripMenuItem7, AlignLeftToolStripMenuItem, _
            AlignCenterToolStripMenuItem, AlignRightToolStripMenuItem, ToolStripMenuItem8, BulletListToolStripMenuItem, HighlightToolStripMenuItem)

        'Tools menu
        Me.ToggleCaptureToolStripMenuItem = New ToolStripMenuItem("&Toggle Clipboard Monitor", My.Resources.poomtasks) With {.ShortcutKeys = Keys.F9}
        Me.TakeSnapshotToolStripMenuItem = New ToolStripMenuItem("Take &Snapshot", My.Resources.BMP_2) With {.ShortcutKeys = Keys.F8}
        Me.ToolStripSeparator8 = New ToolStripSeparator()
        Me.OptionsToolStripMenuItem = New ToolStripMenuItem("&Options...", My.Resources.properties)
        Me.ToolsToolStripMenuItem = New ToolStripMenuItem("&Tools", Nothing, ToggleCaptureToolStripMenuItem, _
            TakeSnapshotToolStripMenuItem, ToolStripSeparator8, OptionsToolStripMenuItem)

        'View hides the bars; its shortcut brings them back
        Me.ViewToolStripMenuItem = New ToolStripMenuItem("&View") With {.ShortcutKeys = Keys.F11}

        'Help menu
        Me.ViewHelpToolStripMenuItem = New ToolStripMenuItem("View &Help") With {.ShortcutKeys = Keys.F1}
        Me.HowDoIToolStripMenuItem = New ToolStripMenuItem("How &Do I...")
        Me.RegisterProductToolStripMenuItem = New ToolStripMenuItem("&Register Product...")
        Me.SubmitFeedbackToolStripMenuItem = New ToolStripMenuItem("Submit &Feedback...")
        Me.AboutClipNotesToolStripMenuItem = New ToolStripMenuItem("&About Clip Notes")
        Me.HelpToolStripMenuItem = New ToolStripMenuItem("&Help", Nothing, ViewHelpToolStripMenuItem, HowDoIToolStripMenuItem, _
            New ToolStripSeparator(), RegisterProductToolStripMenuItem, SubmitFeedbackToolStripMenuItem, AboutClipNotesToolStripMenuItem)

        Me.MenuStrip1 = New MenuStrip()
        Me.MenuStrip1.Items.AddRange(New ToolStripItem() {FileToolStripMenuItem, EditToolStripMenuItem, FormatToolStripMenuItem, _
            ToolsToolStripMenuItem, ViewToolStripMenuItem, HelpToolStripMenuItem})

        'Tool bar
        Me.ToolStripButton1 = New ToolStripButton(Nothing, My.Resources._new) With {.ToolTipText = "New"}
        Me.ToolStripButton2 = New ToolStripButton(Nothing, My.Resources.open) With {.ToolTipText = "Open"}
        Me.ToolStripButton3 = New ToolStripButton(Nothing, My.Resources.save) With {.ToolTipText = "Save"}
        Me.ToolStripButton4 = New ToolStripButton(Nothing, My.Resources.poomtasks) With {.ToolTipText = "Turn Clipboard Monitor On"}
        Me.ToolStripButton16 = New ToolStripButton(Nothing, My.Resources.BMP_2) With {.ToolTipText = "Take Snapshot"}
        Me.ToolStripButton5 = New ToolStripButton(Nothing, My.Resources.properties) With {.ToolTipText = "Options"}
        Me.ToolStripComboBox1 = New ToolStripComboBox() With {.ToolTipText = "Font"}
        Me.ToolStripMenuItem18 = New ToolStripMenuItem("8")
        Me.ToolStripMenuItem10 = New ToolStripMenuItem("10")
        Me.ToolStripMenuItem19 = New ToolStripMenuItem("11")
        Me.ToolStripMenuItem11 = New ToolStripMenuItem("12")
        Me.ToolStripMenuItem12 = New ToolStripMenuItem("14")
        Me.ToolStripMenuItem13 = New ToolStripMenuItem("16")
        Me.ToolStripMenuItem14 = New ToolStripMenuItem("18")
        Me.ToolStripMenuItem20 = New ToolStripMenuItem("20")
        Me.ToolStripMenuItem15 = New ToolStripMenuItem("24")
        Me.ToolStripMenuItem16 = New ToolStripMenuItem("36")
        Me.CustomToolStripMenuItem2 = New ToolStripMenuItem("Custom...")
        Me.ToolStripDropDownButton1 = New ToolStripDropDownButton("10") With {.ToolTipText = "Font Size"}
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New ToolStripItem() {ToolStripMenuItem18, ToolStripMenuItem10, _
            ToolStripMenuItem19, ToolStripMenuItem11, ToolStripMenuItem12, ToolStripMenuItem13, ToolStripMenuItem14, _
            ToolStripMenuItem20, ToolStripMenuItem15, ToolStripMenuItem16, CustomToolStripMenuItem2})
        Me.ToolStripButton7 = New ToolStripButton(Nothing, My.Resources.bold) With {.ToolTipText = "Bold"}
        Me.ToolStripButton8 = New ToolStripButton(Nothing, My.Resources.italic) With {.ToolTipText = "Italic"}
        Me.ToolStripButton9 = New ToolStripButton(Nothing, My.Resources.underlne) With {.ToolTipText = "Underline"}
        Me.ToolStripButton14 = New ToolStripButton(Nothing, My.Resources.PEN_BLUE) With {.ToolTipText = "Text Colour"}
        Me.ToolStripButton13 = New ToolStripButton(Nothing, My.Resources.paint) With {.ToolTipText = "Highlight Colour"}
        Me.ToolStripButton10 = New ToolStripButton(Nothing, My.Resources.left) With {.ToolTipText = "Align Left"}
        Me.ToolStripButton11 = New ToolStripButton(Nothing, My.Resources.centre) With {.ToolTipText = "Align Center"}
        Me.ToolStripButton12 = New ToolStripButton(Nothing, My.Resources.right) With {.ToolTipText = "Align Right"}
        Me.ToolStripButton15 = New ToolStripButton(Nothing, My.Resources.Indent) With {.ToolTipText = "Indent"}
        Me.ToolStripButton6 = New ToolStripButton(Nothing, My.Resources.msword_but_bul) With {.ToolTipText = "Bullets"}
        Me.ToolStrip1 = New ToolStrip()
        Me.ToolStrip1.Items.AddRange(New ToolStripItem() {ToolStripButton1, ToolStripButton2, ToolStripButton3, _
            New ToolStripSeparator(), ToolStripButton4, ToolStripButton16, ToolStripButton5, New ToolStripSeparator(), _
            ToolStripComboBox1, ToolStripDropDownButton1, ToolStripButton7, ToolStripButton8, ToolStripButton9, _
            ToolStripButton14, ToolStripButton13, New ToolStripSeparator(), ToolStripButton10, ToolStripButton11, _
            ToolStripButton12, ToolStripButton15, ToolStripButton6})

        'Find and replace panel
        Me.TextBox1 = New TextBox() With {.Text = "[Find or replace what ... ]", .Location = New Point(8, 6), .Width = 190, .TabIndex = 0}
        Me.TextBox2 = New TextBox() With {.Text = "[Replace with ... ]", .Location = New Point(204, 6), .Width = 190, .TabIndex = 1}
        Me.Button1 = New Button() With {.Text = "Find Next", .Location = New Point(400, 4), .Width = 70, .TabIndex = 2}
        Me.Button2 = New Button() With {.Text = "Replace", .Location = New Point(474, 4), .Width = 70, .TabIndex = 3}
        Me.Button3 = New Button() With {.Text = "Replace All", .Location = New Point(548, 4), .Width = 80, .TabIndex = 4}
        Me.ComboBox1 = New ComboBox() With {.Location = New Point(8, 34), .Width = 190, .TabIndex = 5}
        Me.TextBox3 = New TextBox() With {.Location = New Point(204, 34), .Width = 424, .TabIndex = 6}
        Me.Panel1 = New Panel() With {.Dock = DockStyle.Top, .Height = 62, .Visible = False, .TabIndex = 2}
        Me.Panel1.Controls.AddRange(New Control() {TextBox1, TextBox2, Button1, Button2, Button3, ComboBox1, TextBox3})

        'Editor; RichTextBox1 sits out of sight, next in tab order, and hands focus back
        Me.RichTextBoxPrintCtrl1.Dock = DockStyle.Fill
        Me.RichTextBoxPrintCtrl1.Font = New Font("Microsoft Sans Serif", 10.0!)
        Me.RichTextBoxPrintCtrl1.TabIndex = 0
        Me.RichTextBox1.Location = New Point(-200, -200)
        Me.RichTextBox1.Size = New Size(10, 10)
        Me.RichTextBox1.TabIndex = 1

        'Status bar
        Me.ToolStripStatusLabel1 = New ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New ToolStripStatusLabel()
        Me.StatusStrip1 = New StatusStrip()
        Me.StatusStrip1.Items.AddRange(New ToolStripItem() {ToolStripStatusLabel1, ToolStripStatusLabel2})

        'UI
        Me.ClientSize = New Size(717, 520)
        Me.Controls.Add(RichTextBoxPrintCtrl1)
        Me.Controls.Add(RichTextBox1)
        Me.Controls.Add(Panel1)
        Me.Controls.Add(ToolStrip1)
        Me.Controls.Add(MenuStrip1)
        Me.Controls.Add(StatusStrip1)
        Me.MainMenuStrip = MenuStrip1
        Me.Text = "Clip Notes - Untitled"
        Me.TopMost = True
        Me.Width = 725
    End Sub

End Class
