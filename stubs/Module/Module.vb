' Stand-in for the module programs Stats.exe and ExtraUtils.exe that the module server hands out.
' It is built once under each name and does nothing but run until it is stopped (by TSKILL).
Module ModuleStandIn

    Sub Main()
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
