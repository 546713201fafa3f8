''' <summary>
''' Drives the UI form as the program does: shows it, raises its controls' and timers' events and
''' reads the fields its handlers keep. Each form works in the test output folder, where the
''' build puts the button images and the help notes.
''' </summary>
Module Driver

    Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Function Start() As UI
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim ui As New UI()
        ui.Show()
        Application.DoEvents()
        Return ui
    End Function

    Sub Finish(ByVal ui As UI)
        ui.txtChanged = False
        ui.Close()
        ui.Dispose()
        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
            f.Close()
        Next
    End Sub

    ''' <summary>Raises a control's or timer's event through its protected On method.</summary>
    Sub Raise(ByVal target As Object, ByVal onMethod As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onMethod, Hidden).Invoke(target, {e})
    End Sub

    Sub Tick(ByVal timer As Timer)
        Raise(timer, "OnTick", EventArgs.Empty)
    End Sub

    Function GetField(ByVal ui As UI, ByVal name As String) As Object
        Return GetType(UI).GetField(name, Hidden).GetValue(ui)
    End Function

    Sub SetField(ByVal ui As UI, ByVal name As String, ByVal value As Object)
        GetType(UI).GetField(name, Hidden).SetValue(ui, value)
    End Sub

    ''' <summary>Replaces the note's text with plain text and selects from start for length.</summary>
    Sub SetNote(ByVal ui As UI, ByVal text As String, Optional ByVal start As Integer = 0, Optional ByVal length As Integer = 0)
        ui.RichTextBoxPrintCtrl1.Text = text
        ui.RichTextBoxPrintCtrl1.Select(start, length)
    End Sub

    ''' <summary>
    ''' Runs action while a timer answers each modal window it opens, in turn: it clicks the button
    ''' with the answer's text, or closes the window for "Cancel". Every answer must be used; a
    ''' window beyond them is closed.
    ''' </summary>
    Sub Answering(ByVal action As Action, ParamArray ByVal answers() As String)
        Dim pending As New Queue(Of String)(answers)
        Using answerer As New Timer With {.Interval = 300, .Enabled = True}
            AddHandler answerer.Tick,
                Sub()
                    Dim window = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                    If window Is Nothing Then Return
                    Dim answer = If(pending.Count = 0, "Cancel", pending.Dequeue())
                    If answer = "Cancel" Then window.Close() Else window.Controls.OfType(Of Button)().First(Function(b) b.Text = answer).PerformClick()
                End Sub
            action()
        End Using
        Assert.Empty(pending)
    End Sub

    Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

End Module

''' <summary>
''' Each test gets a new UI, shown as the program shows it, and closes it with every window it
''' opened.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly ui As UI = Start()

    Public Sub Dispose() Implements IDisposable.Dispose
        Finish(ui)
    End Sub

End Class
