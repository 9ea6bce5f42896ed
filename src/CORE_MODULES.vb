''' <summary>
''' Manages two optional helper executables from a small window: for each it shows whether it is
''' absent, downloading, installed or running. It installs one by downloading the executable and
''' writing a default settings file, uninstalls by deleting both, and starts or stops its process. A
''' timer calls Check_Modules to re-derive status labels and button captions from disk and the
''' process list, and other handlers branch on those captions, so those texts act as shared state. A
''' disabled manage button marks a download in progress. Hover handlers recolour buttons from the
''' active theme, and dragging the title label moves the window.
''' </summary>
Public Class CORE_MODULES

    ''' <summary>
    ''' Result of the last process-name query in Check_Modules; it is refreshed on every check and
    ''' read only there.
    ''' </summary>
    Dim StatsProcesses As Process()
    Dim ExtraUtilsProcesses As Process()
    ''' <summary>
    ''' True between a mouse press and release on the title label; while set, mouse moves reposition
    ''' the form.
    ''' </summary>
    Dim drag As Boolean
    ''' <summary>
    ''' Cursor offset from the form's left and top edges captured at mouse press, so the form keeps
    ''' the same grab point while dragged.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' Paths of the downloaded executables; their presence on disk is what Check_Modules treats as
    ''' installed.
    ''' </summary>
    Dim StatsModule As String = "C:/Gallelin/Modules/Stats.exe"
    Dim ExtraUtilsModule As String = "C:/Gallelin/Modules/ExtraUtils.exe"
    ''' <summary>
    ''' Picks the window layout in the Load handler; nothing in this class changes it.
    ''' </summary>
    Dim AppMode As String = "Dev"
    Dim ModuleName As String = "Unknown"
    ''' <summary>
    ''' System settings whose second line, after removing the "Theme: " prefix, names the active
    ''' theme folder and file.
    ''' </summary>
    Dim SettingsFile As String = "C:/Gallelin/System/Settings.yml"
    ''' <summary>
    ''' Per-module settings written at install time; Check_Modules and the uninstall path read their
    ''' sixth line as the version.
    ''' </summary>
    Dim ModuleSettingsStats As String = "C:/Gallelin/Modules/Stats.yml"
    Dim ModuleSettingsExtraUtils As String = "C:/Gallelin/Modules/ExtraUtils.yml"
    Dim DefaultThemesFolder As String = "C:/Gallelin/Themes/Default"
    ''' <summary>
    ''' Theme files are found at ThemesFolder &amp; name &amp; "/" &amp; name &amp; ".yml", so the
    ''' trailing slash here is required.
    ''' </summary>
    Dim ThemesFolder As String = "C:/Gallelin/Themes/"
    ''' <summary>
    ''' Separator between colour components in the module settings lines; it follows the current
    ''' culture, for example a comma in en-US, so files written under different cultures differ.
    ''' </summary>
    Dim LS As String = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator


    ''' <summary>
    ''' Keeps the window above others and sizes it: in Dev mode a fixed 603 by 300 window centred in
    ''' the working area, otherwise the full working-area width with 32 pixels less height, anchored
    ''' at the top-left.
    ''' </summary>
    Private Sub CORE_MODULES_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True
        If AppMode = "Dev" Then
            Me.Height = 300
            Me.Width = 603
            ' Centring example: a 1920 by 1040 working area gives x = 960 - 301.5 = 658.5 and y =
            ' 520 - 150 = 370; the Double results are converted to Integer for Point, and VB's
            ' conversion rounds 658.5 to even, giving 658.
            Me.Location = New Point(My.Computer.Screen.WorkingArea.Width / 2 - Me.Width / 2, My.Computer.Screen.WorkingArea.Height / 2 - Me.Height / 2)
            ' Only the Dev branch calls this, so the other layout runs without it.
            CORE.LoadSettings()
        Else
            Me.Location = New Point(0, 0)
            Me.Height = My.Computer.Screen.WorkingArea.Height - 32
            Me.Width = My.Computer.Screen.WorkingArea.Width

        End If

    End Sub


    ''' <summary>
    ''' Rebuilds both modules' status labels, button captions and version labels from disk and the
    ''' process list; it runs on every UpdateInfo tick, so any change other handlers make to these
    ''' texts holds only until the next tick.
    ''' </summary>
    Private Sub Check_Modules()

        ' The Install click disables this button and the download completion handler re-enables
        ' it, so a disabled button means the executable may exist but is still partial.
        If Btn_StatsModuleManage.Enabled = False Then
            ' The download is still writing Stats.exe, so its progress stays shown.
        ElseIf My.Computer.FileSystem.FileExists(StatsModule) = True Then 'Check if Stats.exe exists, required for stats
            Btn_StatsModuleManage.Text = "Uninstall"
            ' Matches processes by name without the .exe extension, so any process named Stats
            ' counts, whichever folder it started from.
            StatsProcesses = Process.GetProcessesByName("Stats")

            ' Count on the array is the LINQ extension; one or more matching processes means
            ' Running.
            If StatsProcesses.Count > 0 Then
                Title_StatsModuleStatus.Text = "Running"
                Btn_StatsModuleStartStop.Text = "Stop"
            Else
                Title_StatsModuleStatus.Text = "Installed"
                Btn_StatsModuleStartStop.Text = "Start"
            End If
            Btn_StatsModuleStartStop.Enabled = True
            ' Index 5 is the sixth line, which the Install click writes as the module version ("1"
            ' by default); a settings file with fewer than six lines raises
            ' IndexOutOfRangeException, and a missing one raises FileNotFoundException.
            Dim ModSettings() As String = IO.File.ReadAllLines(ModuleSettingsStats)
            Title_StatsModuleVersion.Text = ModSettings(5)

        Else
            ' Reached when the executable is absent, including right after an uninstall or a
            ' failed download, and the caption switches back to Install.
            Title_StatsModuleStatus.Text = "Not Installed"
            Btn_StatsModuleManage.Text = "Install"
            Title_StatsModuleVersion.Text = "-"
        End If


        If Btn_ExtraUtilsModuleManage.Enabled = False Then
            ' The download is still writing ExtraUtils.exe, so its progress stays shown.
        ElseIf My.Computer.FileSystem.FileExists(ExtraUtilsModule) = True Then 'Check if ExtraUtils.exe exists
            Btn_ExtraUtilsModuleManage.Text = "Uninstall"
            ' Same detection as for Stats, keyed on the process name ExtraUtils.
            ExtraUtilsProcesses = Process.GetProcessesByName("ExtraUtils")
            If ExtraUtilsProcesses.Count > 0 Then
                Title_ExtraUtilsModuleStatus.Text = "Running"
                Btn_ExtraUtilsModuleStartStop.Text = "Stop"
            Else
                Title_ExtraUtilsModuleStatus.Text = "Installed"
                Btn_ExtraUtilsModuleStartStop.Text = "Start"
            End If
            Btn_ExtraUtilsModuleStartStop.Enabled = True
            ' Reads the same sixth-line version slot, since ExtraUtils settings are written with
            ' the identical layout.
            Dim ModSettings() As String = IO.File.ReadAllLines(ModuleSettingsExtraUtils)
            Title_ExtraUtilsModuleVersion.Text = ModSettings(5)
        Else
            Title_ExtraUtilsModuleStatus.Text = "Not Installed"
            Btn_ExtraUtilsModuleManage.Text = "Install"
            Title_ExtraUtilsModuleVersion.Text = "-"
        End If

    End Sub

    ''' <summary>
    ''' Acts on the caption set by Check_Modules or the completion handler: Install starts a
    ''' download and writes default settings, Uninstall removes both files after confirmation.
    ''' </summary>
    Private Sub Btn_StatsModuleManage_Click(sender As Object, e As EventArgs) Handles Btn_StatsModuleManage.Click

        If Btn_StatsModuleManage.Text = "Install" Then
            ' The download runs asynchronously; started from the UI thread, its progress and
            ' completion events are raised back on that thread, so the handlers touch controls
            ' directly.
            Dim client As New System.Net.WebClient()

            AddHandler client.DownloadProgressChanged, AddressOf client_ProgressChanged
            AddHandler client.DownloadFileCompleted, AddressOf client_DownloadCompleted
            client.DownloadFileAsync(New Uri("http://modules.example/db/Stats.exe"), StatsModule)
            ' Disabling marks the download as in progress for Check_Modules and blocks a second
            ' click until client_DownloadCompleted re-enables it.
            Btn_StatsModuleManage.Enabled = False

            ' Create the settings file that tells you everything
            Dim SettingsHandle As System.IO.FileStream
            ' Create truncates any existing file to empty, so the append-mode writer below
            ' produces exactly the twelve default lines rather than adding to old ones.
            SettingsHandle = IO.File.Create(ModuleSettingsStats)
            SettingsHandle.Close()

            ' Five colours written as component triples on the first five lines, indices 0 to 4,
            ' ahead of the version on index 5.
            Dim BD = Drawing.Color.FromArgb(0, 0, 0)
            Dim BG1 = Drawing.Color.FromArgb(32, 32, 32)
            Dim BG2 = Drawing.Color.FromArgb(128, 128, 128)
            Dim Fgd2 = Drawing.Color.FromArgb(210, 210, 210)
            Dim Fgd = Drawing.Color.FromArgb(0, 210, 0)
            Dim ModuleVersion = "1"
            Dim StatsMode As String = "Simple"
            Dim StatsUpdateSpeed As String = "Normal"
            Dim StartupX As String = "1"
            Dim StartupY As String = "2"
            Dim AutoloadStats As String = "False"
            Dim StartupExecute As String = "-"
            Dim ModuleWriter As System.IO.StreamWriter
            ModuleWriter = My.Computer.FileSystem.OpenTextFileWriter(ModuleSettingsStats, True)
            ' With a comma list separator this line is 0,0,0 and the next is 32,32,32.
            ModuleWriter.WriteLine(BD.R.ToString & LS & BD.G.ToString & LS & BD.B.ToString)
            ModuleWriter.WriteLine(BG1.R.ToString & LS & BG1.G.ToString & LS & BG1.B.ToString)
            ModuleWriter.WriteLine(BG2.R.ToString & LS & BG2.G.ToString & LS & BG2.B.ToString)
            ModuleWriter.WriteLine(Fgd2.R.ToString & LS & Fgd2.G.ToString & LS & Fgd2.B.ToString)
            ModuleWriter.WriteLine(Fgd.R.ToString & LS & Fgd.G.ToString & LS & Fgd.B.ToString)
            ' Sixth line, index 5: the version Check_Modules and the uninstall path display.
            ModuleWriter.WriteLine(ModuleVersion)
            ModuleWriter.WriteLine(StatsMode)
            ModuleWriter.WriteLine(StatsUpdateSpeed)
            ModuleWriter.WriteLine(StartupX)
            ModuleWriter.WriteLine(StartupY)
            ModuleWriter.WriteLine(AutoloadStats)
            ModuleWriter.WriteLine(StartupExecute)
            ModuleWriter.Close()
        End If

        ' A separate If rather than ElseIf: the Install branch leaves the caption as Install,
        ' since only the completion handler changes it, so one click never installs and
        ' uninstalls.
        If Btn_StatsModuleManage.Text = "Uninstall" Then
            Btn_StatsModuleStartStop.Enabled = True
            ' Refreshes the version label before acting, reading the same sixth line.
            Dim ModSettings() As String = IO.File.ReadAllLines(ModuleSettingsStats)
            Title_StatsModuleVersion.Text = ModSettings(5)

            ' Relies on the status label as last set by Check_Modules, so a module started since
            ' the last tick may not yet read Running.
            If Title_StatsModuleStatus.Text = "Running" Then
                MsgBox("You have to stop the module to uninstall it.")
            Else
                Dim msg As String = "Are you sure you wanna uninstall this module?" & vbNewLine & "This will also delete your module settings!"
                Dim msgtitle As String = "Are you sure?"
                Dim result As MsgBoxResult
                Dim buttons As MsgBoxStyle
                buttons = MsgBoxStyle.YesNo
                result = MsgBox(msg, buttons, msgtitle)
                If result = MsgBoxResult.Yes Then

                    ' Red text marks the Start/Stop button after removal; a later successful
                    ' install sets it back to black.
                    Btn_StatsModuleStartStop.ForeColor = Drawing.Color.FromArgb(255, 0, 0)
                    msgtitle = "Info"
                    ' Deleting the executable is what makes the next Check_Modules tick report Not
                    ' Installed and switch the caption back to Install.
                    My.Computer.FileSystem.DeleteFile(StatsModule)
                    My.Computer.FileSystem.DeleteFile(ModuleSettingsStats)
                    MsgBox("Module was uninstalled.", vbOKOnly, msgtitle)


                Else
                    ' Do nothing
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hover look for the manage button: re-reads the settings and theme files on every event,
    ''' taking the background from theme line index 5 and the text colour from index 6.
    ''' </summary>
    Private Sub Btn_StatsModuleManage_MouseEnter(sender As Object, e As EventArgs) Handles Btn_StatsModuleManage.MouseEnter
        Dim ActualTheme() As String = System.IO.File.ReadAllLines(SettingsFile)
        ' For a second line such as Theme: Blue this yields Blue, and the theme file read is
        ' ThemesFolder & "Blue/Blue.yml".
        Dim Theme As String = ActualTheme(1).Replace("Theme: ", "")
        Dim ThemeLines() As String = System.IO.File.ReadAllLines(ThemesFolder & Theme & "/" & Theme & ".yml")

        ' ColorConverter accepts colour names, #RRGGBB hex or comma-separated components; its
        ' Object result becomes a Color through implicit conversion.
        Dim BG As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(5))
        Dim BG2 As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(6))
        Btn_StatsModuleManage.BackColor = BG
        Btn_StatsModuleManage.ForeColor = BG2
    End Sub

    ''' <summary>
    ''' Same colours as MouseEnter, reapplied when the pointer rests on the button.
    ''' </summary>
    Private Sub Btn_StatsModuleManage_MouseHover(sender As Object, e As EventArgs) Handles Btn_StatsModuleManage.MouseHover
        Dim ActualTheme() As String = System.IO.File.ReadAllLines(SettingsFile)
        Dim Theme As String = ActualTheme(1).Replace("Theme: ", "")
        Dim ThemeLines() As String = System.IO.File.ReadAllLines(ThemesFolder & Theme & "/" & Theme & ".yml")

        Dim BG As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(5))
        Dim BG2 As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(6))
        Btn_StatsModuleManage.BackColor = BG
        Btn_StatsModuleManage.ForeColor = BG2
    End Sub

    ''' <summary>
    ''' Restores the resting look: background from theme index 2 and text from index 5, so the
    ''' index-5 colour moves from background to foreground.
    ''' </summary>
    Private Sub Btn_StatsModuleManage_MouseLeave(sender As Object, e As EventArgs) Handles Btn_StatsModuleManage.MouseLeave
        Dim ActualTheme() As String = System.IO.File.ReadAllLines(SettingsFile)
        Dim Theme As String = ActualTheme(1).Replace("Theme: ", "")
        Dim ThemeLines() As String = System.IO.File.ReadAllLines(ThemesFolder & Theme & "/" & Theme & ".yml")

        Dim BG As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(2))
        Dim BG2 As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(5))
        Btn_StatsModuleManage.BackColor = BG
        Btn_StatsModuleManage.ForeColor = BG2
    End Sub

    ''' <summary>
    ''' Same install and uninstall flow as the Stats button, with its own completion handlers and
    ''' paths; the default settings written are identical to the Stats ones.
    ''' </summary>
    Private Sub Btn_ExtraUtilsModuleManage_Click(sender As Object, e As EventArgs) Handles Btn_ExtraUtilsModuleManage.Click
        If Btn_ExtraUtilsModuleManage.Text = "Install" Then
            Dim client As New System.Net.WebClient()

            AddHandler client.DownloadProgressChanged, AddressOf clientExtraUtils_ProgressChanged
            AddHandler client.DownloadFileCompleted, AddressOf clientExtraUtils_DownloadCompleted
            client.DownloadFileAsync(New Uri("http://modules.example/db/ExtraUtils.exe"), ExtraUtilsModule)
            Btn_ExtraUtilsModuleManage.Enabled = False

            ' Create the settings file that tells you everything
            Dim SettingsHandle As System.IO.FileStream
            ' Truncated and then appended to, exactly as for Stats.
            SettingsHandle = IO.File.Create(ModuleSettingsExtraUtils)
            SettingsHandle.Close()

            Dim BD = Drawing.Color.FromArgb(0, 0, 0)
            Dim BG1 = Drawing.Color.FromArgb(32, 32, 32)
            Dim BG2 = Drawing.Color.FromArgb(128, 128, 128)
            Dim Fgd2 = Drawing.Color.FromArgb(210, 210, 210)
            Dim Fgd = Drawing.Color.FromArgb(0, 210, 0)
            Dim ModuleVersion = "1"
            Dim StatsMode As String = "Simple"
            Dim StatsUpdateSpeed As String = "Normal"
            Dim StartupX As String = "1"
            Dim StartupY As String = "2"
            Dim AutoloadStats As String = "False"
            Dim StartupExecute As String = "-"
            Dim ModuleWriter As System.IO.StreamWriter
            ModuleWriter = My.Computer.FileSystem.OpenTextFileWriter(ModuleSettingsExtraUtils, True)
            ModuleWriter.WriteLine(BD.R.ToString & LS & BD.G.ToString & LS & BD.B.ToString)
            ModuleWriter.WriteLine(BG1.R.ToString & LS & BG1.G.ToString & LS & BG1.B.ToString)
            ModuleWriter.WriteLine(BG2.R.ToString & LS & BG2.G.ToString & LS & BG2.B.ToString)
            ModuleWriter.WriteLine(Fgd2.R.ToString & LS & Fgd2.G.ToString & LS & Fgd2.B.ToString)
            ModuleWriter.WriteLine(Fgd.R.ToString & LS & Fgd.G.ToString & LS & Fgd.B.ToString)
            ModuleWriter.WriteLine(ModuleVersion)
            ModuleWriter.WriteLine(StatsMode)
            ModuleWriter.WriteLine(StatsUpdateSpeed)
            ModuleWriter.WriteLine(StartupX)
            ModuleWriter.WriteLine(StartupY)
            ModuleWriter.WriteLine(AutoloadStats)
            ModuleWriter.WriteLine(StartupExecute)
            ModuleWriter.Close()
        End If

        ' Separate If, as in the Stats handler; the caption stays Install until
        ' clientExtraUtils_DownloadCompleted runs.
        If Btn_ExtraUtilsModuleManage.Text = "Uninstall" Then
            Btn_ExtraUtilsModuleStartStop.Enabled = True
            Dim ModSettings() As String = IO.File.ReadAllLines(ModuleSettingsExtraUtils)
            Title_ExtraUtilsModuleVersion.Text = ModSettings(5)

            If Title_ExtraUtilsModuleStatus.Text = "Running" Then
                MsgBox("You have to stop the module to uninstall it.")
            Else
                Dim msg As String = "Are you sure you wanna uninstall this module?" & vbNewLine & "This will also delete your module settings!"
                Dim msgtitle As String = "Are you sure?"
                Dim result As MsgBoxResult
                Dim buttons As MsgBoxStyle
                buttons = MsgBoxStyle.YesNo
                result = MsgBox(msg, buttons, msgtitle)
                If result = MsgBoxResult.Yes Then

                    Btn_ExtraUtilsModuleStartStop.ForeColor = Drawing.Color.FromArgb(255, 0, 0)
                    msgtitle = "Info"
                    ' Removing the executable makes the next tick show Not Installed.
                    My.Computer.FileSystem.DeleteFile(ExtraUtilsModule)
                    My.Computer.FileSystem.DeleteFile(ModuleSettingsExtraUtils)
                    MsgBox("Module was uninstalled.", vbOKOnly, msgtitle)


                Else
                    ' Do nothing
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same theme-driven hover colours as the Stats manage button, indices 5 and 6.
    ''' </summary>
    Private Sub Btn_ExtraUtilsModuleManage_MouseEnter(sender As Object, e As EventArgs) Handles Btn_ExtraUtilsModuleManage.MouseEnter
        Dim ActualTheme() As String = System.IO.File.ReadAllLines(SettingsFile)
        Dim Theme As String = ActualTheme(1).Replace("Theme: ", "")
        Dim ThemeLines() As String = System.IO.File.ReadAllLines(ThemesFolder & Theme & "/" & Theme & ".yml")

        Dim BG As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(5))
        Dim BG2 As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(6))
        Btn_ExtraUtilsModuleManage.BackColor = BG
        Btn_ExtraUtilsModuleManage.ForeColor = BG2
    End Sub

    Private Sub Btn_ExtraUtilsModuleManage_MouseHover(sender As Object, e As EventArgs) Handles Btn_ExtraUtilsModuleManage.MouseHover
        Dim ActualTheme() As String = System.IO.File.ReadAllLines(SettingsFile)
        Dim Theme As String = ActualTheme(1).Replace("Theme: ", "")
        Dim ThemeLines() As String = System.IO.File.ReadAllLines(ThemesFolder & Theme & "/" & Theme & ".yml")

        Dim BG As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(5))
        Dim BG2 As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(6))
        Btn_ExtraUtilsModuleManage.BackColor = BG
        Btn_ExtraUtilsModuleManage.ForeColor = BG2
    End Sub

    ''' <summary>
    ''' Resting colours from theme indices 2 and 5.
    ''' </summary>
    Private Sub Btn_ExtraUtilsModuleManage_MouseLeave(sender As Object, e As EventArgs) Handles Btn_ExtraUtilsModuleManage.MouseLeave
        Dim ActualTheme() As String = System.IO.File.ReadAllLines(SettingsFile)
        Dim Theme As String = ActualTheme(1).Replace("Theme: ", "")
        Dim ThemeLines() As String = System.IO.File.ReadAllLines(ThemesFolder & Theme & "/" & Theme & ".yml")

        Dim BG As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(2))
        Dim BG2 As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(5))
        Btn_ExtraUtilsModuleManage.BackColor = BG
        Btn_ExtraUtilsModuleManage.ForeColor = BG2
    End Sub


    ''' <summary>
    ''' Closes this form; module processes are left running or stopped as they are.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs for each chunk received; for example 512000 of 2048000 bytes gives 25, shown as
    ''' Installing: 25%.
    ''' </summary>
    Private Sub client_ProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs)
        Dim bytesIn As Double = e.BytesReceived
        Dim totalBytes As Double = e.TotalBytesToReceive
        ' Computed before the guard; with a zero total the Double division gives NaN or Infinity
        ' instead of throwing, and WebClient reports -1 for an unknown total, so the guard below
        ' keeps such values off the label.
        Dim percentage As Double = bytesIn / totalBytes * 100

        ' Truncation rather than rounding keeps 99.7 at 99%, so 100% appears only once every byte
        ' has arrived.
        If totalBytes > 0 Then Title_StatsModuleStatus.Text = "Installing: " & Math.Truncate(percentage) & "%"
    End Sub
    ''' <summary>
    ''' Ends the install: on error it cleans up and reverts, on success it sets the captions
    ''' Check_Modules would derive and re-enables the button so the next tick resumes file checks.
    ''' </summary>
    Private Sub client_DownloadCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)
        ' A failed download leaves an empty Stats.exe behind; it is removed and Install offered again.
        If e.Error IsNot Nothing Then
            ' File.Delete raises no error when the file is absent, so this also covers a download
            ' that never created it.
            IO.File.Delete(StatsModule)
            ' The settings file written at install stays; status is keyed on the executable alone,
            ' so the module still reads as not installed.
            Title_StatsModuleStatus.Text = "Not Installed"
            Btn_StatsModuleManage.Enabled = True
            Exit Sub
        End If
        Btn_StatsModuleManage.Text = "Uninstall"
        Title_StatsModuleStatus.Text = "Installed"
        Btn_StatsModuleManage.Enabled = True
        ' Opaque black text on a dark grey background replaces the red set on uninstall.
        Btn_StatsModuleStartStop.ForeColor = Drawing.Color.FromArgb(255, 0, 0, 0)
        Btn_StatsModuleStartStop.BackColor = Drawing.Color.FromArgb(255, 64, 64, 64)
    End Sub

    ''' <summary>
    ''' Same progress computation as for Stats, written to the ExtraUtils status label.
    ''' </summary>
    Private Sub clientExtraUtils_ProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs)
        Dim bytesIn As Double = e.BytesReceived
        Dim totalBytes As Double = e.TotalBytesToReceive
        Dim percentage As Double = bytesIn / totalBytes * 100

        If totalBytes > 0 Then Title_ExtraUtilsModuleStatus.Text = "Installing: " & Math.Truncate(percentage) & "%"
    End Sub
    ''' <summary>
    ''' Mirrors client_DownloadCompleted for the ExtraUtils executable and controls.
    ''' </summary>
    Private Sub clientExtraUtils_DownloadCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)
        ' A failed download leaves an empty ExtraUtils.exe behind; it is removed and Install offered again.
        If e.Error IsNot Nothing Then
            IO.File.Delete(ExtraUtilsModule)
            Title_ExtraUtilsModuleStatus.Text = "Not Installed"
            Btn_ExtraUtilsModuleManage.Enabled = True
            Exit Sub
        End If
        Btn_ExtraUtilsModuleManage.Text = "Uninstall"
        Title_ExtraUtilsModuleStatus.Text = "Installed"
        Btn_ExtraUtilsModuleManage.Enabled = True
        Btn_ExtraUtilsModuleStartStop.ForeColor = Drawing.Color.FromArgb(255, 0, 0, 0)
        Btn_ExtraUtilsModuleStartStop.BackColor = Drawing.Color.FromArgb(255, 64, 64, 64)
    End Sub


    ''' <summary>
    ''' Timer-driven refresh; the timer's interval sets how quickly external starts, stops and file
    ''' changes show up.
    ''' </summary>
    Private Sub UpdateInfo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateInfo.Tick
        Check_Modules()

    End Sub

    ''' <summary>
    ''' Start launches the executable only when the status reads Installed; Stop ends the process by
    ''' name.
    ''' </summary>
    Private Sub Btn_StatsModuleStartStop_Click(sender As Object, e As EventArgs) Handles Btn_StatsModuleStartStop.Click
        If Btn_StatsModuleStartStop.Text = "Start" Then
            If Title_StatsModuleStatus.Text = "Installed" Then
                Process.Start(StatsModule, "")
            End If
            If Title_StatsModuleStatus.Text = "Not Installed" Then
            End If
        End If

        ' Separate If: after Process.Start the caption is still Start until the next tick, so the
        ' same click never also stops it.
        If Btn_StatsModuleStartStop.Text = "Stop" Then
            ' TSKILL ends processes with that name; Shell returns without waiting, so the status
            ' changes on a later tick.
            Shell("TSKILL ""Stats""")
        End If
    End Sub

    ''' <summary>
    ''' Hover colours apply only while the module is present, judged by the manage button's
    ''' Uninstall caption, so the button stays unstyled for an absent module.
    ''' </summary>
    Private Sub Btn_StatsModuleStartStop_MouseEnter(sender As Object, e As EventArgs) Handles Btn_StatsModuleStartStop.MouseEnter
        If Btn_StatsModuleManage.Text = "Uninstall" Then
            Dim ActualTheme() As String = System.IO.File.ReadAllLines(SettingsFile)
            Dim Theme As String = ActualTheme(1).Replace("Theme: ", "")
            Dim ThemeLines() As String = System.IO.File.ReadAllLines(ThemesFolder & Theme & "/" & Theme & ".yml")

            Dim BG As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(5))
            Dim BG2 As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(6))
            Btn_StatsModuleStartStop.BackColor = BG
            Btn_StatsModuleStartStop.ForeColor = BG2
        End If
    End Sub

    Private Sub Btn_StatsModuleStartStop_MouseHover(sender As Object, e As EventArgs) Handles Btn_StatsModuleStartStop.MouseHover
        If Btn_StatsModuleManage.Text = "Uninstall" Then
            Dim ActualTheme() As String = System.IO.File.ReadAllLines(SettingsFile)
            Dim Theme As String = ActualTheme(1).Replace("Theme: ", "")
            Dim ThemeLines() As String = System.IO.File.ReadAllLines(ThemesFolder & Theme & "/" & Theme & ".yml")

            Dim BG As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(5))
            Dim BG2 As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(6))
            Btn_StatsModuleStartStop.BackColor = BG
            Btn_StatsModuleStartStop.ForeColor = BG2
        End If
    End Sub

    ''' <summary>
    ''' Resting colours from theme indices 2 and 5, again only when the module is present.
    ''' </summary>
    Private Sub Btn_StatsModuleStartStop_MouseLeave(sender As Object, e As EventArgs) Handles Btn_StatsModuleStartStop.MouseLeave
        If Btn_StatsModuleManage.Text = "Uninstall" Then
            Dim ActualTheme() As String = System.IO.File.ReadAllLines(SettingsFile)
            Dim Theme As String = ActualTheme(1).Replace("Theme: ", "")
            Dim ThemeLines() As String = System.IO.File.ReadAllLines(ThemesFolder & Theme & "/" & Theme & ".yml")

            Dim BG As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(2))
            Dim BG2 As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(5))
            Btn_StatsModuleStartStop.BackColor = BG
            Btn_StatsModuleStartStop.ForeColor = BG2
        End If
    End Sub

    ''' <summary>
    ''' Records where in the window the cursor grabbed, as screen position minus form position.
    ''' </summary>
    Private Sub Title_MouseDown(sender As Object, e As MouseEventArgs) Handles Title.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' Keeps the grab offset: a form at 100,50 grabbed at cursor 130,60 stores 30,10, and moving
    ''' the cursor to 200,90 places the form at 170,80.
    ''' </summary>
    Private Sub Title_MouseMove(sender As Object, e As MouseEventArgs) Handles Title.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    ''' <summary>
    ''' Ends the drag; without it every later move over the title would move the form.
    ''' </summary>
    Private Sub Title_MouseUp(sender As Object, e As MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Same start and stop logic as for Stats, using the ExtraUtils executable and process name.
    ''' </summary>
    Private Sub Btn_ExtraUtilsModuleStartStop_Click(sender As Object, e As EventArgs) Handles Btn_ExtraUtilsModuleStartStop.Click
        If Btn_ExtraUtilsModuleStartStop.Text = "Start" Then
            If Title_ExtraUtilsModuleStatus.Text = "Installed" Then
                Process.Start(ExtraUtilsModule, "")
            End If
            If Title_ExtraUtilsModuleStatus.Text = "Not Installed" Then
            End If
        End If

        ' Separate If for the same reason as in the Stats handler.
        If Btn_ExtraUtilsModuleStartStop.Text = "Stop" Then
            Shell("TSKILL ""ExtraUtils""")
        End If
    End Sub

    ''' <summary>
    ''' Hover colours only while ExtraUtils is present, from theme indices 5 and 6.
    ''' </summary>
    Private Sub Btn_ExtraUtilsModuleStartStop_MouseEnter(sender As Object, e As EventArgs) Handles Btn_ExtraUtilsModuleStartStop.MouseEnter
        If Btn_ExtraUtilsModuleManage.Text = "Uninstall" Then
            Dim ActualTheme() As String = System.IO.File.ReadAllLines(SettingsFile)
            Dim Theme As String = ActualTheme(1).Replace("Theme: ", "")
            Dim ThemeLines() As String = System.IO.File.ReadAllLines(ThemesFolder & Theme & "/" & Theme & ".yml")

            Dim BG As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(5))
            Dim BG2 As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(6))
            Btn_ExtraUtilsModuleStartStop.BackColor = BG
            Btn_ExtraUtilsModuleStartStop.ForeColor = BG2
        End If
    End Sub

    Private Sub Btn_ExtraUtilsModuleStartStop_MouseHover(sender As Object, e As EventArgs) Handles Btn_ExtraUtilsModuleStartStop.MouseHover
        If Btn_ExtraUtilsModuleManage.Text = "Uninstall" Then
            Dim ActualTheme() As String = System.IO.File.ReadAllLines(SettingsFile)
            Dim Theme As String = ActualTheme(1).Replace("Theme: ", "")
            Dim ThemeLines() As String = System.IO.File.ReadAllLines(ThemesFolder & Theme & "/" & Theme & ".yml")

            Dim BG As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(5))
            Dim BG2 As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(6))
            Btn_ExtraUtilsModuleStartStop.BackColor = BG
            Btn_ExtraUtilsModuleStartStop.ForeColor = BG2
        End If
    End Sub

    ''' <summary>
    ''' Resting colours from indices 2 and 5, only while ExtraUtils is present.
    ''' </summary>
    Private Sub Btn_ExtraUtilsModuleStartStop_MouseLeave(sender As Object, e As EventArgs) Handles Btn_ExtraUtilsModuleStartStop.MouseLeave
        If Btn_ExtraUtilsModuleManage.Text = "Uninstall" Then
            Dim ActualTheme() As String = System.IO.File.ReadAllLines(SettingsFile)
            Dim Theme As String = ActualTheme(1).Replace("Theme: ", "")
            Dim ThemeLines() As String = System.IO.File.ReadAllLines(ThemesFolder & Theme & "/" & Theme & ".yml")

            Dim BG As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(2))
            Dim BG2 As Color = New System.Drawing.ColorConverter().ConvertFromString(ThemeLines(5))
            Btn_ExtraUtilsModuleStartStop.BackColor = BG
            Btn_ExtraUtilsModuleStartStop.ForeColor = BG2
        End If
    End Sub
End Class
