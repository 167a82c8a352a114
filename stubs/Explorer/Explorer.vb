' Stands in for explorer.exe, the Windows shell, which the program starts with a file so that the program tied to the
' file's type opens it: it hands the file to the desktop's opener, xdg-open (Debian's xdg-utils). Mono runs it when the
' program starts "explorer.exe" from its own folder, the current folder. As explorer does, it takes the rest of the
' command line as the file's path, and the program it opens runs apart from the caller's console.
Module Explorer
    Sub Main(ByVal args As String())
        If args.Length = 0 Then Return
        Dim abrir As New System.Diagnostics.ProcessStartInfo("sh", "-c 'exec xdg-open ""$1"" </dev/null >/dev/null 2>&1' explorer """ & String.Join(" ", args) & """") With {.UseShellExecute = False}
        System.Diagnostics.Process.Start(abrir)
    End Sub
End Module
