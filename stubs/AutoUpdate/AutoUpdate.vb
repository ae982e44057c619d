' Stand-in for AutoUpdate.exe, the maker's updater that the program starts from its folder on every
' start: there is no update server here, so it only says so.
Module AutoUpdate

    Sub Main()
        Console.WriteLine("AutoUpdate stand-in: there is no update server here; nothing was updated.")
    End Sub
End Module
