' Stand-in for the web browser: IExplore.exe prints the address it was handed instead of
' opening it.
Module IExplore

    Sub Main(ByVal args As String())
        Console.WriteLine("IExplore.exe: " & String.Join(" ", args))
    End Sub

End Module
