''' <summary>
''' Shows a splash screen whose load bar grows 42 pixels on each LoadSec tick, with a status label
''' updated at each step. On the way it looks for a local help file and opens it if present, then
''' opens a web help address through the shell. Drive holds the source word shown in the status text
''' and switches from Disk to Web after the disk check. When the bar reaches AppWidth, ExitSplash
''' starts FadeTick, which fades the form out and hides it.
''' </summary>
Public Class CORE_INSTALLER
    Dim LoadedPercent As String = "0%"
    Dim BarWidth As Integer
    ''' <summary>
    ''' The final step is matched by equality, so 420 must stay a multiple of the 42-pixel step (ten
    ''' ticks).
    ''' </summary>
    Dim AppWidth As Integer = 420
    Dim Drive As String
    Dim HelpDisk As String = "C:\Gallelin\Info\help.php"
    Dim CheckWebHelp As String = "http://fle.ee/f/ccHelp.php"
    Dim SplashOpacity As String
    Private Sub CORE_INSTALLER_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' load stuff
        Me.Location += New Size(0, -200)
        BarWidth = 0
        Loadbar.Width = 0
        LoadedPercent = "00%"
        LabelStatus.Text = "GETTING READY " & LoadedPercent & " - " & BarWidth
        Drive = "Disk"
        Me.Opacity = 1.0
    End Sub

    Public Sub HelpWeb()
        Drive = "Web"
        System.Diagnostics.Process.Start(CheckWebHelp)
    End Sub

    Public Sub LoadSec_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadSec.Tick
        ' Tick 1 gives 42 (10%), tick 2 gives 84 (disk check), tick 3 gives 126 (web help), and
        ' tick 10 gives 420.
        BarWidth = BarWidth + 42
        Loadbar.Width = BarWidth
        If BarWidth = 42 Then
            LoadedPercent = "10%"
            Loadbar.Width = BarWidth
            LabelStatus.Text = "GETTING READY " & LoadedPercent & " - " & "Locating help files from " & Drive
        End If
        If BarWidth = 84 Then
            If My.Computer.FileSystem.FileExists(HelpDisk) Then
                ' LoadedPercent is still "10%" here because it only becomes "20%" after the
                ' message.
                LabelStatus.Text = "INFO " & LoadedPercent & " - " & "Located help file from " & Drive
                System.Diagnostics.Process.Start(HelpDisk)
            Else
                LabelStatus.Text = "INFO " & LoadedPercent & " - " & "Could not locate help files from " & Drive
            End If
            LoadedPercent = "20%"
            ' Switching here makes the 126 step report Web as its source.
            Drive = "Web"
        End If
        If BarWidth = 126 Then
            LoadedPercent = "30%"
            LabelStatus.Text = "GETTING READY " & LoadedPercent & " - " & "Locating help files from " & Drive
            ' HelpWeb sets Drive to Web itself and starts the web address with the shell's default
            ' handler.
            HelpWeb()
        End If
        If BarWidth = 168 Then
            LoadedPercent = "40%"
            ' Reports success without checking anything.
            LabelStatus.Text = "INFO " & LoadedPercent & " - " & "Located help file from " & Drive
        End If
        If BarWidth = 210 Then
            LoadedPercent = "50%"
            LabelStatus.Text = "GETTING READY " & LoadedPercent & " - " & BarWidth
        End If
        If BarWidth = 252 Then
            LoadedPercent = "60%"
            LabelStatus.Text = "GETTING READY " & LoadedPercent & " - " & BarWidth
        End If
        If BarWidth = 294 Then
            LoadedPercent = "70%"
            LabelStatus.Text = "GETTING READY " & LoadedPercent & " - " & BarWidth
        End If
        If BarWidth = 336 Then
            LoadedPercent = "80%"
            LabelStatus.Text = "GETTING READY " & LoadedPercent & " - " & BarWidth
        End If
        If BarWidth = 378 Then
            LoadedPercent = "90%"
            LabelStatus.Text = "GETTING READY " & LoadedPercent & " - " & BarWidth
        End If
        If BarWidth = AppWidth Then
            LoadedPercent = "100%"
            LabelStatus.Text = "ALL READY " & LoadedPercent & " - " & BarWidth
            ExitSplash()
        End If
    End Sub
    Public Sub ExitSplash()
        ' Enabled = True and Start both turn the timer on.
        FadeTick.Enabled = True
        FadeTick.Start()
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub BtnExit_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.MouseEnter
        BtnExit.BackColor = Color.Red
        LabelAppInfo.Text = "Click to close"
    End Sub
    Private Sub BtnExit_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.MouseHover
        BtnExit.BackColor = Color.Red
        LabelAppInfo.Text = "Click to close"
    End Sub
    Private Sub BtnExit_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.MouseLeave
        ' Restores the normal color and clears the hint that MouseEnter and MouseHover set.
        BtnExit.BackColor = Color.Firebrick
        LabelAppInfo.Text = ""
    End Sub
    Private Sub FadeTick_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FadeTick.Tick
        ' Each 200 ms step lowers the opacity by a tenth from the 1.0 set at load.
        Me.Opacity = Me.Opacity - 0.1
        ' Starting from 1.0, this is reached after about ten ticks; the form is hidden rather than
        ' closed, so it stays loaded.
        If Me.Opacity = 0 Then
            FadeTick.Stop()
            Me.Hide()
        End If
    End Sub
End Class
