Imports System.IO
Imports System.IO.Compression

Public Class CoreTests

    ''' <summary>
    ''' Sets the box's text before sending a carriage return to the KeyPress handler, as pressing
    ''' Enter does, so the handler finds the command in the box.
    ''' </summary>
    Private Shared Sub Command(ByVal text As String)
        Forms.CORE.RichTextBox1.Text = text
        Raise(Forms.CORE, "RichTextBox1_KeyPress", New KeyPressEventArgs(ControlChars.Cr))
    End Sub

    ''' <summary>
    ''' With downloads set, RunTest leaves out the 1x1 backgrounds, so the first start has to fetch
    ''' both PNG files itself.
    ''' </summary>
    <Fact>
    Public Sub FirstStartDownloadsTheBackgroundsAndShowsSettings()
        RunTest(Sub()
                    SignIn()
                    ' WaitFor pumps DoEvents until Settings shows, so work that the first start
                    ' leaves to timers or download events gets to run.
                    WaitFor(Function() Forms.CORE_SETTINGS.Visible)
                    Assert.True(New FileInfo("C:/Gallelin/Themes/Default/bg_core.png").Length > 0)
                    Assert.True(New FileInfo("C:/Gallelin/Themes/Default/bg_settings.png").Length > 0)
                    Assert.NotNull(Forms.CORE_SETTINGS.BackgroundImage)
                End Sub, downloads:=True)
    End Sub

    <Fact>
    Public Sub FailedBackgroundDownloadsLeaveNoEmptyImage()
        RunTest(Sub()
                    ' Offline points the default proxy at port 1, where nothing listens, so both
                    ' downloads fail. The wait then shows that no file is left behind for a failed
                    ' download.
                    Offline(Sub()
                                SignIn()
                                WaitFor(Function() Not File.Exists("C:/Gallelin/Themes/Default/bg_core.png") AndAlso Not File.Exists("C:/Gallelin/Themes/Default/bg_settings.png"))
                            End Sub)
                    ' The bar must still open, and the failures must raise no message box.
                    Assert.True(Forms.CORE.Visible)
                    Assert.Empty(Messages)
                End Sub, downloads:=True)
    End Sub

    <Fact>
    Public Sub FirstStartMakesTheDefaultThemeThatLaterStartsApply()
        RunTest(Sub()
                    SignIn()
                    ' The expected lines are written with commas and rewritten to the culture's
                    ' list separator. With ";" as the separator, the first line becomes 0;0;0.
                    Dim ls As String = Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator
                    Dim expected As String() = {"0,0,0", "32,32,32", "64,64,64", "64,64,64", "64,64,64", "0,0,0", "0,255,0", "1"}
                    Assert.Equal(expected.Select(Function(l) l.Replace(",", ls)), Lines("Themes/Default/Default.yml"))
                    Forms.CORE_SETTINGS.Show()
                    ' Colours are compared by ToArgb because Color equality also compares how the
                    ' colour was made, not only its ARGB value.
                    Assert.Equal(Color.FromArgb(32, 32, 32).ToArgb(), Forms.CORE_SETTINGS.Title.BackColor.ToArgb())
                    Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb(), Forms.CORE_SETTINGS.CPre_BTh.BackColor.ToArgb())
                    ' On the next start the bar's back colour, opacity and button colour must come
                    ' from the saved Default.yml.
                    Restart()
                    SignIn()
                    Assert.Equal(Color.FromArgb(0, 0, 0).ToArgb(), Forms.CORE.BackColor.ToArgb())
                    Assert.Equal(1.0, Forms.CORE.Opacity)
                    Assert.Equal(Color.FromArgb(64, 64, 64).ToArgb(), Forms.CORE.BtnSettings.BackColor.ToArgb())
                End Sub)
    End Sub

    <Fact>
    Public Sub HoverTakesTheThemesHoverColours()
        RunTest(Sub()
                    SignIn()
                    ' Entering the button must take the theme's hover colour (0,255,0 in Default),
                    ' and leaving must restore 0,0,0.
                    Raise(Forms.CORE, "BtnSettings_MouseEnter")
                    Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb(), Forms.CORE.BtnSettings.ForeColor.ToArgb())
                    Raise(Forms.CORE, "BtnSettings_MouseLeave")
                    Assert.Equal(Color.FromArgb(0, 0, 0).ToArgb(), Forms.CORE.BtnSettings.ForeColor.ToArgb())
                End Sub)
    End Sub

    <Fact>
    Public Sub CommandBoxRunsCommands()
        RunTest(Sub()
                    SignIn()
                    ' A lone "/" in the box must open the command list before anything is sent.
                    Forms.CORE.RichTextBox1.Text = "/"
                    Assert.True(Forms.CORE_COMMANDLIST.Visible)
                    Command("/start Hello")
                    Assert.Equal({"World"}, Messages)
                    Assert.Equal("", Forms.CORE.RichTextBox1.Text)
                    Command("/relocate")
                    Assert.Equal(New Point(0, 0), Forms.CORE.Location)
                    Command("/clt")
                    ' The log file is named by the date as two-digit day, two-digit month and
                    ' four-digit year, with no separators. /clt must append its notice as the last
                    ' line.
                    Assert.Equal("Console Logging on!", File.ReadAllLines("C:/Gallelin/System/Logs/" & Date.Now.ToString("ddMMyyyy") & ".yml").Last())
                    ' Losing focus must put the hint text back into the empty box.
                    Raise(Forms.CORE, "RichTextBox1_LostFocus")
                    Assert.Equal("Type /help to start or enter your /cmd", Forms.CORE.RichTextBox1.Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub AtlantisUnpacksTheServerArchive()
        RunTest(Sub()
                    SignIn()
                    Using archive As ZipArchive = ZipFile.Open("C:/Gallelin/Servers/AtlantisForever.rar", ZipArchiveMode.Create)
                        Using writer As New StreamWriter(archive.CreateEntry("world/level.dat").Open())
                            writer.Write("level")
                        End Using
                    End Using
                    ' /Atlantis must unpack beside the archive, into a folder named after it,
                    ' keeping the world/level.dat path. It must then raise exactly one message.
                    Command("/Atlantis")
                    Assert.Equal("level", File.ReadAllText("C:/Gallelin/Servers/AtlantisForever/world/level.dat"))
                    Assert.StartsWith("Server installed", Messages.Single())
                End Sub)
    End Sub

    <Fact>
    Public Sub ButtonsToggleTheWindowsAndTheTray()
        RunTest(Sub()
                    SignIn()
                    Dim core = Forms.CORE
                    Dim auth = Forms.AUTH
                    Raise(core, "BtnSettings_Click")
                    Assert.True(Forms.CORE_SETTINGS.Visible)
                    ' Modules must hide an open Settings window, and a second Modules click must
                    ' hide Modules itself.
                    Raise(core, "BtnModules_Click")
                    Assert.False(Forms.CORE_SETTINGS.Visible)
                    Assert.True(Forms.CORE_MODULES.Visible)
                    Raise(core, "BtnModules_Click")
                    Assert.False(Forms.CORE_MODULES.Visible)
                    ' The tray button must hide the bar and show the tray icon. A left click on
                    ' the icon brings the bar back.
                    Raise(core, "BtnToTray_Click")
                    Assert.False(core.Visible)
                    Assert.True(core.PelmetroTray.Visible)
                    Raise(core, "PelmetroTray_MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                    Assert.True(core.Visible)
                    ' Closing the bar must dispose the sign-in form as well, as ending the program
                    ' does.
                    Raise(core, "BtnClose_Click")
                    Assert.True(core.IsDisposed)
                    Assert.True(auth.IsDisposed)
                End Sub)
    End Sub

End Class
