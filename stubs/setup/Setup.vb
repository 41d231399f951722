' Stand-in for the editor's real installer, served by the update server stand-in as setup.exe.
Module Setup
    Sub Main()
        Console.WriteLine("HTML Editor+ setup stand-in: the real installer is not part of this project.")
    End Sub
End Module
