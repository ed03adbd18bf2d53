' Stand-in for a course program, which this machine lacks: a window titled with the program's own
' file name without extension, so a copy saved as volo.exe shows "volo".
Module CorsoStub
    Sub Main()
        Dim nome = IO.Path.GetFileNameWithoutExtension(Application.ExecutablePath)
        Application.Run(New Form With {.Text = nome, .Name = nome})
    End Sub
End Module
