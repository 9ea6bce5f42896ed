' Stand-in for Windows' TSKILL, which the Modules window runs as Shell("TSKILL ""Stats"""): it ends
' every process of the given name. Under Mono a managed Stats.exe runs as mono-sgen, so a process
' also counts when the program that mono runs for it, the second word of its command line, has
' that name.
Imports System.IO

Module TSKILL

    Sub Main(ByVal args As String())
        For Each proc As Process In Process.GetProcesses()
            Dim words As String() = New String() {proc.ProcessName}
            If File.Exists("/proc/" & proc.Id & "/cmdline") Then
                words = File.ReadAllText("/proc/" & proc.Id & "/cmdline").Split(ChrW(0))
            End If
            For Each word As String In words.Take(2)
                If String.Equals(Path.GetFileNameWithoutExtension(word), args(0), StringComparison.OrdinalIgnoreCase) Then
                    proc.Kill()
                    Exit For
                End If
            Next
        Next
    End Sub

End Module
