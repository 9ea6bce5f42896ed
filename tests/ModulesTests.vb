Imports System.IO

Public Class ModulesTests

    ''' <summary>
    ''' The tests take the Install button's coming back as enabled to mean that the download has
    ''' ended, whether it worked or failed.
    ''' </summary>
    Private Shared Sub InstallStats()
        SignIn()
        Forms.CORE_MODULES.Show()
        Raise(Forms.CORE_MODULES, "Btn_StatsModuleManage_Click")
        WaitFor(Function() Forms.CORE_MODULES.Btn_StatsModuleManage.Enabled)
    End Sub

    <Fact>
    Public Sub InstallDownloadsTheModuleAndShowsItsVersion()
        RunTest(Sub()
                    InstallStats()
                    Dim modules = Forms.CORE_MODULES
                    Assert.True(New FileInfo("C:/Gallelin/Modules/Stats.exe").Length > 0)
                    ' The installed Stats.yml is expected to have twelve lines.
                    Assert.Equal(12, Lines("Modules/Stats.yml").Length)
                    Assert.Equal("Installed", modules.Title_StatsModuleStatus.Text)
                    Assert.Equal("Uninstall", modules.Btn_StatsModuleManage.Text)
                    ' The version label is awaited rather than asserted because it may fill in
                    ' after the status does.
                    WaitFor(Function() modules.Title_StatsModuleVersion.Text = "1")
                End Sub)
    End Sub

    <Fact>
    Public Sub FailedDownloadLeavesTheModuleNotInstalled()
        RunTest(Sub()
                    ' With every download failing, no Stats.exe may be left, and the window must
                    ' offer Install again.
                    Offline(AddressOf InstallStats)
                    Dim modules = Forms.CORE_MODULES
                    Assert.False(File.Exists("C:/Gallelin/Modules/Stats.exe"))
                    Assert.Equal("Not Installed", modules.Title_StatsModuleStatus.Text)
                    Assert.Equal("Install", modules.Btn_StatsModuleManage.Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub StartRunsTheInstalledModule()
        RunTest(Sub()
                    InstallStats()
                    ' Mono's process start looks for the module without the drive letter.
                    Process.Start("ln", "-sfn """ & Path.GetFullPath("C:/Gallelin") & """ /Gallelin").WaitForExit()
                    ' Under Mono the module runs as mono-sgen, so it is found by a /proc command
                    ' line that holds Modules/Stats.exe. Exactly one such process is expected.
                    Raise(Forms.CORE_MODULES, "Btn_StatsModuleStartStop_Click")
                    Dim running As Func(Of Process()) = Function() Process.GetProcesses().Where(Function(p) File.Exists("/proc/" & p.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("Modules/Stats.exe")).ToArray()
                    WaitFor(Function() running().Length = 1)
                    running()(0).Kill()
                End Sub)
    End Sub

    <Fact>
    Public Sub UninstallAsksFirstThenDeletesTheModule()
        RunTest(Sub()
                    InstallStats()
                    ' The timer presses the MsgBox button named by Answer. With No, uninstalling
                    ' must keep the file.
                    Answer = "No"
                    Raise(Forms.CORE_MODULES, "Btn_StatsModuleManage_Click")
                    Assert.True(File.Exists("C:/Gallelin/Modules/Stats.exe"))
                    Answer = "Yes"
                    Raise(Forms.CORE_MODULES, "Btn_StatsModuleManage_Click")
                    ' Index 0 is the question answered No, so the second question is at 1 and the
                    ' result message at 2.
                    Assert.StartsWith("Are you sure", Messages(1))
                    Assert.Equal("Module was uninstalled.", Messages(2))
                    Assert.False(File.Exists("C:/Gallelin/Modules/Stats.exe"))
                    Assert.False(File.Exists("C:/Gallelin/Modules/Stats.yml"))
                End Sub)
    End Sub

End Class
