''' <summary>
''' Plain stand-in for the file browser that the editor starts as "explorer FOLDER": it lists the
''' folder it is given and exits, since the editor waits for it.
''' </summary>
Module Explorer

    Sub Main(ByVal args As String())
        Dim folder = String.Join(" ", args)
        Console.WriteLine(folder)
        For Each entry In Directory.GetFileSystemEntries(folder)
            Console.WriteLine("  " & Path.GetFileName(entry))
        Next
    End Sub

End Module
