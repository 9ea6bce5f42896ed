' Stand-in for WinRAR's UnRAR.exe, a host program that can't be had here. CORE.UnpackServer runs
' "UnRAR.exe x ARCHIVE DEST/"; this hands the archive to Debian's unar, which unpacks it with its
' folders into DEST, as UnRAR's x command does.
Module UnRAR

    Sub Main(ByVal args As String())
        If args(0) <> "x" Then
            Console.Error.WriteLine("Only the x command is served.")
            Environment.Exit(1)
        End If
        Dim unar As Process = Process.Start("unar", "-f -D -o """ & args(2) & """ """ & args(1) & """")
        unar.WaitForExit()
        Environment.Exit(unar.ExitCode)
    End Sub

End Module
