Imports System.Reflection

''' <summary>
''' Drives the UI form as the program does: shows it, raises its timers' ticks and reads the
''' fields its handlers keep.
''' </summary>
Module Driver

    Function Start() As UI
        Dim ui As New UI()
        ui.Show()
        Application.DoEvents()
        Return ui
    End Function

    Sub Finish(ByVal ui As UI)
        ui.txtChanged = False
        ui.Close()
        ui.Dispose()
    End Sub

    Sub Tick(ByVal timer As Timer)
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(timer, {EventArgs.Empty})
    End Sub

    Function GetField(ByVal ui As UI, ByVal name As String) As Object
        Return GetType(UI).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(ui)
    End Function

    Sub SetField(ByVal ui As UI, ByVal name As String, ByVal value As Object)
        GetType(UI).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(ui, value)
    End Sub

End Module
