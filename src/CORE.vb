' Runs a 32-pixel command bar docked along the screen edge, and the startup that prepares it. On
' load it builds its folder tree, opens a dated daily log, creates or loads the settings and
' default theme files, and fetches any missing background images before painting itself,
' CORE_SETTINGS and CORE_MODULES. Settings and theme files are plain text read by line position,
' and the hover handlers reread both on every mouse event, so every reader depends on the line
' order written by CreateSettings and CreateTheme. RichTextBox1 acts as a console: Enter runs
' slash commands or falls back to opening a matching file, a module and a web search, while
' TextChanged colours recognised commands. The shared state includes ConsoleLogging, which gates
' logging through CheckClogFile, ThemeDownloads, which counts pending image downloads, and
' ErrorTag, which records startup progress.
Imports System.Net
Imports System.IO
Imports System.ComponentModel

Public Class CORE

    Dim AppMode$ = "Dev" '< Prod/Dev - If no internet connection nor server
    ''' <summary>
    ''' All paths are absolute literals with forward slashes, which the Windows file APIs accept.
    ''' Several methods repeat these same strings inline instead of using the fields, so moving a
    ''' folder means changing both.
    ''' </summary>
    Dim CoreFolder$ = "C:/Gallelin"
    Dim SystemFolder$ = "C:/Gallelin/System"
    Dim Servers$ = "C:/Gallelin/Servers"
    Dim LogsFolder$ = "C:/Gallelin/System/Logs"
    Dim Atlantis$ = "C:/Gallelin/Servers/AtlantisForever"
    ''' <summary>
    ''' These feed the fallback search's closing status text, and RichTextBox1_MouseClick rebuilds
    ''' that text from them to recognise it and clear it.
    ''' </summary>
    Dim ResultCount$ = "?"
    Dim ErrorCount$ = "0"
    ''' <summary>
    ''' The trailing slash matters: the hover handlers build theme paths as ThemesFolder &amp; name,
    ''' so "Default" gives C:/Gallelin/Themes/Default/Default.yml.
    ''' </summary>
    Dim ThemesFolder$ = "C:/Gallelin/Themes/"
    Dim DefaultThemesFolder$ = "C:/Gallelin/Themes/Default"
    ''' <summary>
    ''' LoadTheme overwrites this from settings line index 1 each time it runs.
    ''' </summary>
    Dim SelectedTheme$ = ""
    Dim ModulesFolder$ = "C:/Gallelin/Modules"
    Dim UsersFolder$ = "C:/Gallelin/Users"
    Dim DefaultString$ = ("C:/Gallelin/Themes/Default/Default.yml")
    Dim UserFolder$
    Dim DownloadsFolder$ = "C:/Gallelin/Downloads"
    Dim GamesFolder$ = "C:/Gallelin/Games"
    Dim DLAudioFolder$ = "C:/Gallelin/Downloads/Audio"
    Dim DLUnsortedFolder$ = "C:/Gallelin/Downloads/Unsorted"
    Dim SettingsFile$ = ("C:/Gallelin/System/Settings.yml")
    Dim LogFile$ = ("C:/Gallelin/System/Logs/log.yml")
    Dim CLogFile$ = ("C:/Gallelin/System/Logs/clog.yml")
    ''' <summary>
    ''' Kept as the text "true" or "false" and compared by exact string, so any other value counts
    ''' as off. Dev-mode startup sets it to "false", and /clt flips it.
    ''' </summary>
    Dim ConsoleLogging$ = "true"
    Dim ThmBG$ = "C:/Gallelin/Themes/Default/bg_core.png"
    Dim ThmBGS$ = "C:/Gallelin/Themes/Default/bg_settings.png"
    Dim Server$ = "C:/Gallelin/Servers/AtlantisForever.rar"
    ''' <summary>
    ''' Holds the code of the last startup step in CheckLib's second stage that finished, so the
    ''' error box names how far startup got, not the step that threw.
    ''' </summary>
    Dim ErrorTag$ = ""
    ' The theme backgrounds still downloading; they are loaded once the last one has finished.
    Dim ThemeDownloads% = 0
    ''' <summary>
    ''' ColorConverter.ConvertFromString parses with the current culture and splits the components
    ''' on its list separator, so CreateTheme joins R, G and B with this same separator. Where the
    ''' separator is ";", green text is written as "0;255;0" and read back the same way.
    ''' </summary>
    Dim LS$ = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator

#Region "Exit"

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click

        Close()
        CORE_SETTINGS.Close()
        AUTH.Close()

    End Sub

#End Region

#Region "Startup"

    ''' <summary>
    ''' Docks the form as a 32-pixel bar across the full working-area width at its bottom edge. The
    ''' working area excludes the taskbar, so a working area 1040 pixels high puts the bar at Y =
    ''' 1008.
    ''' </summary>
    Private Sub CORE_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Location = New Point(0, My.Computer.Screen.WorkingArea.Height - 32)
        CORE_SETTINGS.ChkAlwaysTop.CheckState = CheckState.Checked
        Me.Height = 32
        Me.Width = My.Computer.Screen.WorkingArea.Width

        '//Start in Development mode
        If AppMode = "Dev" Then

            ' All startup work, including folders, logging, settings and theme loading, runs
            ' inside this Dev-mode branch, so with any other AppMode none of it happens here.
            CheckLib()

            ' Console logging starts off on every launch, whatever /clt set last time, because the
            ' flag is kept only in memory.
            ConsoleLogging = "false"


            ' Stops the installer's timer before anything is shown; the /help command starts it
            ' again.
            CORE_INSTALLER.LoadSec.Stop()
            ' The command list is shown once so that it exists, then hidden;
            ' RichTextBox1_TextChanged later toggles only its Visible flag when "/" is typed.
            CORE_COMMANDLIST.Show()
            CORE_COMMANDLIST.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Toggles the bar between the top-left corner and the bottom dock position used at load. Any
    ''' location other than (0,0) counts as not at the top, so the first call from anywhere moves
    ''' the bar up. The KeyPress handler clears "relocated!" right after /relocate returns.
    ''' </summary>
    Public Sub Relocate()
        RichTextBox1.Text = "Relocating..."
        If Me.Location = New Point(0, 0) Then
            Me.Location = New Point(0, My.Computer.Screen.WorkingArea.Height - 32)
        Else
            Me.Location = New Point(0, 0)
        End If
        RichTextBox1.Text = "relocated!"
    End Sub

    ''' <summary>
    ''' Toggles the settings form. The modules form is closed in both branches, so after a click at
    ''' most the settings panel is open.
    ''' </summary>
    Private Sub BtnSettings_Click(sender As Object, e As EventArgs) Handles BtnSettings.Click


        If CORE_SETTINGS.Visible = True Then

            CORE_SETTINGS.Close()
            CORE_MODULES.Close()
        Else

            CORE_SETTINGS.Show()
            CORE_MODULES.Close()

        End If


    End Sub

    ''' <summary>
    ''' Runs startup in two guarded stages: first the folder tree, then the log, settings, theme and
    ''' backgrounds. Any exception shows a reinstall message and closes the login and main forms.
    ''' The first stage exits early, so the second never runs on a broken tree.
    ''' </summary>
    Public Sub CheckLib()
        Try

            ' Directory.CreateDirectory also creates missing parents and does nothing for an
            ' existing folder, so the Exists checks only skip a no-op and the order of these
            ' blocks does not matter.
            If (Not System.IO.Directory.Exists(CoreFolder)) Then
                System.IO.Directory.CreateDirectory(CoreFolder)
            End If
            If (Not System.IO.Directory.Exists(SystemFolder)) Then
                System.IO.Directory.CreateDirectory(SystemFolder)
            End If
            If (Not System.IO.Directory.Exists(UsersFolder)) Then
                System.IO.Directory.CreateDirectory(UsersFolder)
            End If
            If (Not System.IO.Directory.Exists(DownloadsFolder)) Then
                System.IO.Directory.CreateDirectory(DownloadsFolder)
            End If
            If (Not System.IO.Directory.Exists(DLAudioFolder)) Then
                System.IO.Directory.CreateDirectory(DLAudioFolder)
            End If
            If (Not System.IO.Directory.Exists(DLUnsortedFolder)) Then
                System.IO.Directory.CreateDirectory(DLUnsortedFolder)
            End If
            If (Not System.IO.Directory.Exists(LogsFolder)) Then
                System.IO.Directory.CreateDirectory(LogsFolder)
            End If
            If (Not System.IO.Directory.Exists(ThemesFolder)) Then
                System.IO.Directory.CreateDirectory(ThemesFolder)
            End If
            If (Not System.IO.Directory.Exists(DefaultThemesFolder)) Then
                System.IO.Directory.CreateDirectory(DefaultThemesFolder)
            End If
            If (Not System.IO.Directory.Exists(ModulesFolder)) Then
                System.IO.Directory.CreateDirectory(ModulesFolder)
            End If
            If (Not System.IO.Directory.Exists(GamesFolder)) Then
                System.IO.Directory.CreateDirectory(GamesFolder)
            End If
            If (Not System.IO.Directory.Exists(Servers)) Then
                System.IO.Directory.CreateDirectory(Servers)
            End If
            If (Not System.IO.Directory.Exists(Atlantis)) Then
                System.IO.Directory.CreateDirectory(Atlantis)
            End If

            '//Errorcatching
        Catch ex As Exception
            ' Fx00 marks a failure while building the folder tree; ex.ToString adds the stack
            ' trace to the message.
            MsgBox("Please re-install program! Code: Fx00" & vbNewLine & "(" & ex.ToString & ")")
            AUTH.Close()
            Me.Close()
            Exit Sub
        End Try

        ' Each step sets ErrorTag only after it succeeds, so the box shows the code of the last
        ' finished step. If LoadSettings throws after a fresh log was created, the box reads Fx02.
        ' A failure while writing the log itself shows an empty code, since ErrorTag starts as "".
        Try

            '//Create log
            ' The daily log is named from the day, month and four-digit year with no separators.
            ' Day 5 of month 3 gives "0503" followed by the year, so each day gets its own file.
            Dim stamp$ = String.Format("{0:ddMMyyyy}", DateTime.Now)
            ' LoadSettings, the /readlog and /clearlog commands and CheckClogFile rebuild this
            ' dated path the same way; all must use the same format and folder to reach the same
            ' file.
            Dim LogfilePath$ = ("C:/Gallelin/System/Logs/" & stamp & ".yml")
            '//Create startup file
            If File.Exists(LogfilePath) Then

                Dim LogWriter As System.IO.StreamWriter
                LogWriter = My.Computer.FileSystem.OpenTextFileWriter(LogfilePath, True)
                LogWriter.WriteLine("Loaded log file.")
                LogWriter.Close()
                ErrorTag = "Fx01"

            Else
                'file doesn't exist

                Dim fs As FileStream
                ' File.Create followed by Close leaves an empty file, which the append writer then
                ' fills with the day's first line.
                fs = System.IO.File.Create(LogfilePath)
                fs.Close()
                Dim LogWriter As System.IO.StreamWriter
                LogWriter = My.Computer.FileSystem.OpenTextFileWriter(LogfilePath, True)
                LogWriter.WriteLine("Created log file " & LogfilePath)
                LogWriter.Close()
                ErrorTag = "Fx02"

            End If


            '//Check settings

            If File.Exists(SettingsFile) Then

                Dim LogWriter As System.IO.StreamWriter
                LogWriter = My.Computer.FileSystem.OpenTextFileWriter(LogfilePath, True)
                LogWriter.WriteLine("Found settings file.")
                LogWriter.Close()
                ' LoadSettings applies the language, auto-update, theme colours and admin folder.
                ' On a first run the else branch creates the file but does not load it, so none of
                ' these are applied in that run.
                LoadSettings()
                ErrorTag = "Fx03"

            Else
                'file doesn't exist
                Dim LogWriter As System.IO.StreamWriter
                LogWriter = My.Computer.FileSystem.OpenTextFileWriter(LogfilePath, True)
                LogWriter.WriteLine("Settings file not found.")
                LogWriter.Close()

                ' CreateSettings reads AUTH.Status to decide which user folder line to write, so
                ' the login form must have set it by now.
                CreateSettings()
                ErrorTag = "Fx04"

            End If

            '//Check theme

            If File.Exists(DefaultThemesFolder & "/Default.yml") Then

                Dim LogWriter As System.IO.StreamWriter
                LogWriter = My.Computer.FileSystem.OpenTextFileWriter(LogfilePath, True)
                LogWriter.WriteLine("Found theme file.")
                LogWriter.Close()
                ErrorTag = "Fx05"

            Else
                'file doesn't exist

                Dim LogWriter As System.IO.StreamWriter
                LogWriter = My.Computer.FileSystem.OpenTextFileWriter(LogfilePath, True)
                LogWriter.WriteLine("Theme file not found.")
                LogWriter.Close()

                ' The default theme is written only when Default.yml is missing. An existing file
                ' is kept as it is and later read line by line by LoadTheme and the hover
                ' handlers.
                CreateTheme()
                ErrorTag = "Fx06"

            End If


            '//Download picture
            If Not System.IO.File.Exists(ThmBG) Then
                ' Each missing image gets its own WebClient, and both share the completion
                ' handler. The counter is raised before the async start, and the handler runs on
                ' the UI thread only after this method returns, so it cannot see zero while a
                ' download is still pending.
                Dim client As New WebClient()
                AddHandler client.DownloadFileCompleted, AddressOf client_DownloadCompleted_Theme
                ThemeDownloads += 1
                ' The third argument is the user token, which comes back to the handler as
                ' e.UserState. Passing the target path lets the handler delete the file of a
                ' failed download without knowing which client raised the event.
                client.DownloadFileAsync(New Uri("http://themes.example/db/pelmetro/themes/bg_core.png"), ThmBG, ThmBG)
            End If
            '// Download settings BG
            If Not System.IO.File.Exists(ThmBGS) Then
                Dim client As New WebClient()
                AddHandler client.DownloadFileCompleted, AddressOf client_DownloadCompleted_Theme
                ThemeDownloads += 1
                client.DownloadFileAsync(New Uri("http://themes.example/db/pelmetro/themes/bg_settings.png"), ThmBGS, ThmBGS)
            End If

            '//Error catching
        Catch ex As Exception
            MsgBox("Please re-install program! Code: " & ErrorTag & vbNewLine & "(" & ex.ToString & ")")
            AUTH.Close()
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Points the user to the /Atlantis command, which runs UnpackServer on the archive.
    ''' </summary>
    Private Sub client_DownloadCompleted_Server(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        MsgBox("Server downloaded." & vbNewLine & "Use command /Atlantis to unpack Server.")
    End Sub

    ''' <summary>
    ''' The handler loads both ThmBG and ThmBGS, so it waits until the last download has completed and
    ''' both files have arrived. A failed download leaves an empty file, which is removed, so nothing
    ''' is loaded from it. WebClient raises this event on the UI thread when the download was started
    ''' there, which is what lets it touch the controls.
    ''' </summary>
    Private Sub client_DownloadCompleted_Theme(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        ' With only bg_settings.png missing, the counter goes from 1 to 0 and both files exist, so
        ' the images are applied. With both missing and one failing, the failed file is deleted
        ' and the exists check fails on the last completion, so nothing is applied and the next
        ' startup downloads it again.
        ThemeDownloads -= 1
        If e.Error IsNot Nothing Then File.Delete(e.UserState)
        If ThemeDownloads > 0 OrElse Not (File.Exists(ThmBG) AndAlso File.Exists(ThmBGS)) Then Exit Sub
        ' Each Image.FromFile call creates a separate image that keeps its file open while it
        ' lives, so the background files cannot be replaced on disk while they are shown.
        Me.BackgroundImage = Image.FromFile(ThmBG)
        CORE_SETTINGS.BackgroundImage = Image.FromFile(ThmBGS)
        BtnSettings.BackgroundImage = Image.FromFile(ThmBG)
        BtnModules.BackgroundImage = Image.FromFile(ThmBG)
        BtnDownloads.BackgroundImage = Image.FromFile(ThmBG)
        BtnToTray.BackgroundImage = Image.FromFile(ThmBG)
        BtnClose.BackgroundImage = Image.FromFile(ThmBG)
        CORE_SETTINGS.Show()
    End Sub


    ''' <summary>
    ''' Writes the settings file one value per line, and readers index it by position. Index 1 must
    ''' be "Theme: name" for LoadTheme, ShowThemeName and the hover handlers, and index 2 is the
    ''' personal folder path LoadSettings uses for admins. Language and AutoUpdate are found by
    ''' substring, so their lines may move.
    ''' </summary>
    Public Sub CreateSettings()


        'Create settings
        Dim fs As FileStream
        ' File.Create truncates an existing file, so this call replaces earlier settings instead
        ' of adding to them.
        fs = System.IO.File.Create(SettingsFile)
        fs.Close()
        Dim SettingsWriter As System.IO.StreamWriter
        SettingsWriter = My.Computer.FileSystem.OpenTextFileWriter(SettingsFile, True)

        SettingsWriter.WriteLine("Language: English")
        SettingsWriter.WriteLine("Theme: Default")
        ' The folder line depends on the exact status text. For any other status no folder line is
        ' written, and "AutoUpdate: Enabled" takes index 2.
        If AUTH.Status.Text = "UserType: Admin" Then
            SettingsWriter.WriteLine("C:/Gallelin/Users/Admin")
        ElseIf AUTH.Status.Text = "UserType: Guest" Then
            SettingsWriter.WriteLine("C:/Gallelin/Users/Guest")
        End If
        SettingsWriter.WriteLine("AutoUpdate: Enabled")
        SettingsWriter.Close()
        Dim LogWriter As System.IO.StreamWriter
        ' This note goes to log.yml in the Logs folder, not to the dated daily log used by the
        ' rest of startup.
        LogWriter = My.Computer.FileSystem.OpenTextFileWriter(LogFile, True)
        LogWriter.WriteLine("Settings file created.")
        LogWriter.Close()
    End Sub

    ''' <summary>
    ''' Writes Default.yml as eight lines: seven colours as R, G and B joined by the culture's list
    ''' separator, then the opacity. LoadTheme reads them back by index, so the line order here must
    ''' match its index list.
    ''' </summary>
    Public Sub CreateTheme()

        Dim fs As FileStream

        fs = System.IO.File.Create(DefaultThemesFolder & "/Default.yml")
        fs.Close()

        'Colors
        Dim BackBG As Color = Color.FromArgb(0, 0, 0)
        Dim GroupBackBG As Color = Color.FromArgb(32, 32, 32)
        Dim ButtonBackBG As Color = Color.FromArgb(64, 64, 64)
        Dim GroupTextBG As Color = Color.FromArgb(64, 64, 64)
        Dim ButtonTextBG As Color = Color.FromArgb(64, 64, 64)
        Dim TextBack As Color = Color.FromArgb(0, 0, 0)
        Dim TextFont As Color = Color.FromArgb(0, 255, 0)
        ' Stored as text and converted to Double when assigned to Opacity: "1" means fully opaque,
        ' while a fraction such as "0.9" depends on the culture's decimal separator.
        Dim Opacity$ = "1"

        'Saving
        Dim ThemeWriter As System.IO.StreamWriter
        'The Colors
        ThemeWriter = My.Computer.FileSystem.OpenTextFileWriter(DefaultThemesFolder & "/Default.yml", True)
        ThemeWriter.WriteLine(BackBG.R.ToString & LS & BackBG.G.ToString & LS & BackBG.B.ToString)
        ThemeWriter.WriteLine(GroupBackBG.R.ToString & LS & GroupBackBG.G.ToString & LS & GroupBackBG.B.ToString)
        ThemeWriter.WriteLine(ButtonBackBG.R.ToString & LS & ButtonBackBG.G.ToString & LS & ButtonBackBG.B.ToString)
        ThemeWriter.WriteLine(GroupTextBG.R.ToString & LS & GroupTextBG.G.ToString & LS & GroupTextBG.B.ToString)
        ThemeWriter.WriteLine(ButtonTextBG.R.ToString & LS & ButtonTextBG.G.ToString & LS & ButtonTextBG.B.ToString)
        ThemeWriter.WriteLine(TextBack.R.ToString & LS & TextBack.G.ToString & LS & TextBack.B.ToString)
        ThemeWriter.WriteLine(TextFont.R.ToString & LS & TextFont.G.ToString & LS & TextFont.B.ToString)
        ThemeWriter.WriteLine(Opacity)
        ThemeWriter.Close()

        '//END

        Dim LogWriter As System.IO.StreamWriter
        ' Like CreateSettings, this writes to log.yml and not to the dated log.
        LogWriter = My.Computer.FileSystem.OpenTextFileWriter(LogFile, True)
        LogWriter.WriteLine("Default theme created.")
        LogWriter.Close()

    End Sub

    ''' <summary>
    ''' Reads the settings once as text for the substring checks, and again as lines for the folder
    ''' path at index 2. The language checks run in the order English, Estonian, Russian, and the
    ''' first match wins. An unknown value leaves the button captions and the settings combo box
    ''' untouched.
    ''' </summary>
    Public Sub LoadSettings()

        Dim settingsText$ = My.Computer.FileSystem.ReadAllText(SettingsFile)

        Dim mystamp$ = String.Format("{0:ddMMyyyy}", DateTime.Now)
        Dim myLogfilePath$ = ("C:/Gallelin/System/Logs/" & mystamp & ".yml")


        'LOADING LANGUAGE
        If settingsText.Contains("Language: English") Then
            Dim LogWriter As System.IO.StreamWriter
            LogWriter = My.Computer.FileSystem.OpenTextFileWriter(myLogfilePath, True)
            LogWriter.WriteLine("Language: English.")
            LogWriter.Close()
            ' The combo box index must match the item order in CORE_SETTINGS: 0 English, 1
            ' Estonian, 2 Russian.
            CORE_SETTINGS.ComboBox1.SelectedIndex = 0

            BtnSettings.Text = "Settings"
            BtnModules.Text = "Modules"
            BtnDownloads.Text = "Downloads"

        ElseIf settingsText.Contains("Language: Estonian") Then
            Dim LogWriter As System.IO.StreamWriter
            LogWriter = My.Computer.FileSystem.OpenTextFileWriter(myLogfilePath, True)
            LogWriter.WriteLine("Language: Estonian.")
            LogWriter.Close()
            CORE_SETTINGS.ComboBox1.SelectedIndex = 1
            BtnSettings.Text = "Sätted"
            BtnModules.Text = "Moodulid"
            BtnDownloads.Text = "Allalaadimised"

        ElseIf settingsText.Contains("Language: Russian") Then
            Dim LogWriter As System.IO.StreamWriter
            LogWriter = My.Computer.FileSystem.OpenTextFileWriter(myLogfilePath, True)
            LogWriter.WriteLine("Language: Russian.")
            LogWriter.Close()
            CORE_SETTINGS.ComboBox1.SelectedIndex = 2
            BtnSettings.Text = "Настройки"
            BtnModules.Text = "Модули"
            BtnDownloads.Text = "Загрузки"

        Else
            'dk the language!
        End If


        'LOADING THEME
        If settingsText.Contains("Theme: Default") Then
            ' LoadTheme, called below, rebuilds SelectedTheme from the Theme line for any theme
            ' name, so this value is replaced before it is used.
            SelectedTheme = (DefaultThemesFolder & "/Default.yml")
        End If

        Dim startupLines As String() = System.IO.File.ReadAllLines(SettingsFile)


        ' Any text containing "AutoUpdate: Enabled" checks the box; a missing line or any other
        ' value leaves it unchecked.
        If settingsText.Contains("AutoUpdate: Enabled") Then
            CORE_SETTINGS.AutoUpdate.CheckState = CheckState.Checked
        Else
            CORE_SETTINGS.AutoUpdate.CheckState = CheckState.Unchecked
        End If


        ' LoadTheme rereads the settings file itself. It needs the theme file and both background
        ' images on disk, because it loads them with Image.FromFile.
        LoadTheme()

        ' Only admins get a personal folder: it is created on the first run, and on later runs its
        ' path is shown instead.
        If AUTH.Status.Text = "UserType: Admin" Then

            If (Not System.IO.Directory.Exists(startupLines(2))) Then
                System.IO.Directory.CreateDirectory(startupLines(2))
            Else
                MsgBox("Your Personal folder is located at: " & startupLines(2))
            End If

        End If

    End Sub

    ''' <summary>
    ''' "Theme: Default" at index 1 becomes "Default". Replace removes every occurrence of "Theme:
    ''' ", not only the leading one.
    ''' </summary>
    Public Sub ShowThemeName()
        Dim startupLines As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines(1), "Theme: ", "")
        MsgBox(themeName)
    End Sub
    ''' <summary>
    ''' Turns the Theme line into the path Themes/name/name.yml, parses its first seven lines as
    ''' colours and the eighth as opacity, then paints the main bar, CORE_SETTINGS and CORE_MODULES.
    ''' These assignments fix which theme line drives which control, and the hover handlers use the
    ''' same mapping to restore colours.
    ''' </summary>
    Public Sub LoadTheme()
        Dim startupLines As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines(1), "Theme: ", "")
        SelectedTheme = "C:/Gallelin/Themes/" & themeName & "/" & themeName & ".yml" '//Load or reload theme file
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SelectedTheme)


        'VALUES
        '//0 is BG,//1 is GroupBG,//2 is BTNBG,//3 is GrTextBG,//4 is BtnTextBG,//5 is TEXTBG,//6 is TEXTTEXT
        '//7 is Opacity

        'Main Window colors
        Dim BackBG As Color = New ColorConverter().ConvertFromString(startupLines1(0))
        Dim GroupBackBG As Color = New ColorConverter().ConvertFromString(startupLines1(1))
        Dim ButtonBackBG As Color = New ColorConverter().ConvertFromString(startupLines1(2))
        Dim GroupTextBG As Color = New ColorConverter().ConvertFromString(startupLines1(3))
        Dim ButtonTextBG As Color = New ColorConverter().ConvertFromString(startupLines1(4))
        Dim TextBack As Color = New ColorConverter().ConvertFromString(startupLines1(5))
        Dim TextFont As Color = New ColorConverter().ConvertFromString(startupLines1(6))


        Me.BackColor = BackBG
        Me.BackgroundImage = Image.FromFile(ThmBG)
        ' The text is converted to Double on assignment; Windows Forms keeps Opacity between 0 and
        ' 1.
        Me.Opacity = startupLines1(7)


        'Settings colors
        CORE_SETTINGS.Opacity = startupLines1(7)
        CORE_SETTINGS.BackColor = BackBG
        CORE_SETTINGS.BackgroundImage = Image.FromFile(ThmBGS)

        '//Groupboxes
        CORE_SETTINGS.Title.BackColor = GroupBackBG
        CORE_SETTINGS.Label1.BackColor = GroupBackBG
        CORE_SETTINGS.Label2.BackColor = GroupBackBG
        CORE_SETTINGS.Label3.BackColor = BackBG
        CORE_SETTINGS.Label4.BackColor = GroupBackBG
        CORE_SETTINGS.Label5.BackColor = GroupBackBG
        CORE_SETTINGS.Label6.BackColor = GroupBackBG
        CORE_SETTINGS.Label7.BackColor = GroupBackBG
        CORE_SETTINGS.Label8.BackColor = GroupBackBG
        CORE_SETTINGS.Label9.BackColor = GroupBackBG
        '//Text Font
        CORE_SETTINGS.Title.ForeColor = ButtonTextBG
        CORE_SETTINGS.Label1.ForeColor = ButtonTextBG
        CORE_SETTINGS.Label2.ForeColor = ButtonTextBG
        CORE_SETTINGS.Label3.ForeColor = ButtonTextBG
        CORE_SETTINGS.Label4.ForeColor = ButtonTextBG
        CORE_SETTINGS.Label5.ForeColor = ButtonTextBG
        CORE_SETTINGS.Label6.ForeColor = ButtonTextBG
        CORE_SETTINGS.Label7.ForeColor = ButtonTextBG
        CORE_SETTINGS.Label8.ForeColor = ButtonTextBG
        CORE_SETTINGS.Label9.ForeColor = ButtonTextBG
        '//Checkboxes
        CORE_SETTINGS.AutoUpdate.BackColor = GroupBackBG
        CORE_SETTINGS.AutoUpdate.ForeColor = ButtonTextBG
        CORE_SETTINGS.ChkAlwaysTop.BackColor = GroupBackBG
        CORE_SETTINGS.ChkAlwaysTop.ForeColor = ButtonTextBG

        'THEMES COLORS
        '//Background
        CORE_SETTINGS.Btn_Color_BBG.BackColor = ButtonBackBG
        CORE_SETTINGS.Btn_Color_BG.BackColor = ButtonBackBG
        CORE_SETTINGS.Btn_Color_BBGh.BackColor = ButtonBackBG
        CORE_SETTINGS.Btn_Color_BT.BackColor = ButtonBackBG
        CORE_SETTINGS.Btn_Color_BTh.BackColor = ButtonBackBG
        CORE_SETTINGS.Btn_Color_T.BackColor = ButtonBackBG
        CORE_SETTINGS.Btn_Color_TBG.BackColor = ButtonBackBG
        '//Text
        CORE_SETTINGS.Btn_Color_BBG.ForeColor = TextBack
        CORE_SETTINGS.Btn_Color_BG.ForeColor = TextBack
        CORE_SETTINGS.Btn_Color_BBGh.ForeColor = TextBack
        CORE_SETTINGS.Btn_Color_BT.ForeColor = TextBack
        CORE_SETTINGS.Btn_Color_BTh.ForeColor = TextBack
        CORE_SETTINGS.Btn_Color_T.ForeColor = TextBack
        CORE_SETTINGS.Btn_Color_TBG.ForeColor = TextBack
        '//Picture Buttons
        CORE_SETTINGS.CPre_BBG.BackColor = ButtonBackBG
        CORE_SETTINGS.CPre_BBGh.BackColor = GroupTextBG
        CORE_SETTINGS.CPre_BG.BackColor = BackBG
        CORE_SETTINGS.CPre_BT.BackColor = TextBack
        CORE_SETTINGS.CPre_BTh.BackColor = TextFont
        CORE_SETTINGS.CPre_T.BackColor = ButtonTextBG
        CORE_SETTINGS.CPre_TBG.BackColor = GroupBackBG


        'MODULES COLORS
        CORE_MODULES.Opacity = startupLines1(7)
        CORE_MODULES.BackColor = BackBG
        '//title
        CORE_MODULES.Title.BackColor = GroupBackBG
        CORE_MODULES.Title.ForeColor = ButtonTextBG
        '//Stats module
        CORE_MODULES.Btn_StatsModuleStartStop.BackColor = ButtonBackBG
        CORE_MODULES.Btn_StatsModuleStartStop.ForeColor = TextBack
        CORE_MODULES.Btn_StatsModuleManage.BackColor = ButtonBackBG
        CORE_MODULES.Btn_StatsModuleManage.ForeColor = TextBack
        '//ExtraUtils module
        CORE_MODULES.Btn_ExtraUtilsModuleStartStop.BackColor = ButtonBackBG
        CORE_MODULES.Btn_ExtraUtilsModuleStartStop.ForeColor = TextBack
        CORE_MODULES.Btn_ExtraUtilsModuleManage.BackColor = ButtonBackBG
        CORE_MODULES.Btn_ExtraUtilsModuleManage.ForeColor = TextBack



        BtnSettings.BackColor = ButtonBackBG
        BtnModules.BackColor = ButtonBackBG
        BtnDownloads.BackColor = ButtonBackBG
        BtnToTray.BackColor = ButtonBackBG
        BtnClose.BackColor = ButtonBackBG
        BtnSettings.BackgroundImage = Image.FromFile(ThmBG)
        BtnModules.BackgroundImage = Image.FromFile(ThmBG)
        BtnDownloads.BackgroundImage = Image.FromFile(ThmBG)
        BtnToTray.BackgroundImage = Image.FromFile(ThmBG)
        BtnClose.BackgroundImage = Image.FromFile(ThmBG)
        BtnSettings.ForeColor = TextBack
        BtnModules.ForeColor = TextBack
        BtnDownloads.ForeColor = TextBack

    End Sub

#End Region

#Region "Buttoneffects"

    Private Sub BtnSettings_MouseEnter(sender As Object, e As EventArgs) Handles BtnSettings.MouseEnter
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(3))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(6))
        BtnSettings.BackColor = hoverColor
        BtnSettings.ForeColor = hoverText
    End Sub
    ''' <summary>
    ''' MouseHover fires once the pointer rests on the button and reapplies the colours MouseEnter
    ''' set.
    ''' </summary>
    Private Sub BtnSettings_MouseHover(sender As Object, e As EventArgs) Handles BtnSettings.MouseHover
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(3))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(6))
        BtnSettings.BackColor = hoverColor
        BtnSettings.ForeColor = hoverText
    End Sub
    Private Sub BtnSettings_MouseLeave(sender As Object, e As EventArgs) Handles BtnSettings.MouseLeave
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(2))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(5))
        BtnSettings.BackColor = hoverColor
        BtnSettings.ForeColor = hoverText
    End Sub

    Private Sub BtnClose_MouseEnter(sender As Object, e As EventArgs) Handles BtnClose.MouseEnter
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(3))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(6))
        BtnClose.BackColor = hoverColor
        BtnClose.ForeColor = hoverText
    End Sub
    Private Sub BtnClose_MouseHover(sender As Object, e As EventArgs) Handles BtnClose.MouseHover
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(3))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(6))
        BtnClose.BackColor = hoverColor
        BtnClose.ForeColor = hoverText
    End Sub
    Private Sub BtnClose_MouseLeave(sender As Object, e As EventArgs) Handles BtnClose.MouseLeave
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(2))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(5))
        BtnClose.BackColor = hoverColor
        BtnClose.ForeColor = hoverText
    End Sub

    ''' <summary>
    ''' Hides the bar and shows the tray icon. PelmetroTray_MouseClick reverses both, so after
    ''' either handler only one of the two is visible.
    ''' </summary>
    Private Sub BtnToTray_Click(sender As Object, e As EventArgs) Handles BtnToTray.Click
        CORE_SETTINGS.Close()
        PelmetroTray.Visible = True
        Me.Visible = False
    End Sub
    Private Sub BtnToTray_MouseEnter(sender As Object, e As EventArgs) Handles BtnToTray.MouseEnter
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(3))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(6))
        BtnToTray.BackColor = hoverColor
        BtnToTray.ForeColor = hoverText
    End Sub
    Private Sub BtnToTray_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnToTray.MouseHover
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(3))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(6))
        BtnToTray.BackColor = hoverColor
        BtnToTray.ForeColor = hoverText
    End Sub
    Private Sub BtnToTray_MouseLeave(sender As Object, e As EventArgs) Handles BtnToTray.MouseLeave
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(2))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(5))
        BtnToTray.BackColor = hoverColor
        BtnToTray.ForeColor = hoverText
    End Sub

    ''' <summary>
    ''' A click with any mouse button brings the bar back.
    ''' </summary>
    Private Sub PelmetroTray_MouseClick(sender As Object, e As MouseEventArgs) Handles PelmetroTray.MouseClick
        Me.Visible = True
        PelmetroTray.Visible = False
    End Sub
    ''' <summary>
    ''' Toggles the modules form; settings is closed in both branches, so the two panels are never
    ''' left open together by this click.
    ''' </summary>
    Private Sub BtnModules_Click(sender As Object, e As EventArgs) Handles BtnModules.Click

        If CORE_MODULES.Visible = True Then

            CORE_SETTINGS.Close()
            CORE_MODULES.Close()
        Else

            CORE_SETTINGS.Close()
            CORE_MODULES.Show()

        End If

    End Sub

    Private Sub BtnModules_MouseEnter(sender As Object, e As EventArgs) Handles BtnModules.MouseEnter
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(3))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(6))
        BtnModules.BackColor = hoverColor
        BtnModules.ForeColor = hoverText
    End Sub
    Private Sub BtnModules_MouseHover(sender As Object, e As EventArgs) Handles BtnModules.MouseHover
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(3))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(6))
        BtnModules.BackColor = hoverColor
        BtnModules.ForeColor = hoverText
    End Sub
    Private Sub BtnModules_MouseLeave(sender As Object, e As EventArgs) Handles BtnModules.MouseLeave
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(2))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(5))
        BtnModules.BackColor = hoverColor
        BtnModules.ForeColor = hoverText
    End Sub

    ''' <summary>
    ''' Process.Start with a folder path opens it in the shell's file browser.
    ''' </summary>
    Private Sub BtnDownloads_Click(sender As Object, e As EventArgs) Handles BtnDownloads.Click
        Process.Start(DownloadsFolder)
    End Sub
    Private Sub BtnDownloads_MouseEnter(sender As Object, e As EventArgs) Handles BtnDownloads.MouseEnter
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(3))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(6))
        BtnDownloads.BackColor = hoverColor
        BtnDownloads.ForeColor = hoverText
    End Sub
    Private Sub BtnDownloads_MouseHover(sender As Object, e As EventArgs) Handles BtnDownloads.MouseHover
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(3))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(6))
        BtnDownloads.BackColor = hoverColor
        BtnDownloads.ForeColor = hoverText
    End Sub
    Private Sub BtnDownloads_MouseLeave(sender As Object, e As EventArgs) Handles BtnDownloads.MouseLeave
        Dim startupLines1 As String() = System.IO.File.ReadAllLines(SettingsFile)
        Dim themeName As String = Replace(startupLines1(1), "Theme: ", "")
        Dim startupLines As String() = System.IO.File.ReadAllLines(ThemesFolder & themeName & "/" & themeName & ".yml")
        Dim hoverColor As Color = New ColorConverter().ConvertFromString(startupLines(2))
        Dim hoverText As Color = New ColorConverter().ConvertFromString(startupLines(5))
        BtnDownloads.BackColor = hoverColor
        BtnDownloads.ForeColor = hoverText
    End Sub

    Private Sub BtnGames_Click(sender As Object, e As EventArgs)
        Process.Start(GamesFolder)
    End Sub

    ''' <summary>
    ''' Runs the external extractor on the Server archive into the Atlantis folder and waits for it
    ''' to exit, so the UI does not respond during extraction. The arguments repeat the paths of the
    ''' Server and Atlantis fields as literals.
    ''' </summary>
    Public Sub UnpackServer()

        Dim p As New Process()
        p.StartInfo.FileName = "C:\Program Files\WinRAR\UnRAR.exe"
        p.StartInfo.Arguments = "x C:/Gallelin/Servers/AtlantisForever.rar C:/Gallelin/Servers/AtlantisForever/"
        p.Start()
        p.WaitForExit()
        p.Close()
        MsgBox("Server installed:" & vbNewLine & "[AtlantisForever]")

    End Sub

    ''' <summary>
    ''' A carriage return runs the typed text as a command. Exact-match commands are checked first,
    ''' then "/run " by prefix, and any other text goes to the fallback search. The box is cleared
    ''' after every branch, so a status text set in a branch lasts only until the handler ends,
    ''' though CheckClogFile may log it before then.
    ''' </summary>
    Private Sub RichTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RichTextBox1.KeyPress


        If e.KeyChar = ControlChars.Cr Then
            ' rtext, ModulesPath and SearchUrl are captured before any branch runs, because the
            ' fallback overwrites the box with status messages before using them. EscapeDataString
            ' turns "my file" into "my%20file" for the query.
            Dim rtext$ = RichTextBox1.Text
            Dim ModulesPath$ = (ModulesFolder & "/" & RichTextBox1.Text)
            Dim SearchUrl$ = "http://www.google.com/search?q=" & Uri.EscapeDataString(RichTextBox1.Text)
            If RichTextBox1.Text = "/start Hello" Then
                MsgBox("World")
            ElseIf RichTextBox1.Text = "/start" Then
                MsgBox("There was no app provided. usage: /start appname" & vbNewLine & "And /applist to see what apps are supported!")
            ElseIf RichTextBox1.Text = "/start " Then
                MsgBox("There was no app provided. usage: /start appname" & vbNewLine & "And /applist to see what apps are supported!")
            ElseIf RichTextBox1.Text = "/applist" Then
                ' /applist reshapes the installer form into a 422-pixel-tall list and hides its
                ' load bar, while /help restores the 51-pixel load-bar layout. Each command
                ' therefore sets every control it depends on, instead of relying on the other's
                ' layout.
                CORE_INSTALLER.Show()
                CORE_INSTALLER.Opacity = 1
                CORE_INSTALLER.BtnExit.Visible = True
                ' Moves the installer 52 pixels down. A Y of 100 becomes 152.
                CORE_INSTALLER.Location = New Point(CORE_INSTALLER.Location.X, CORE_INSTALLER.Location.Y + 52)
                CORE_INSTALLER.Height = 422
                CORE_INSTALLER.Loadbar.Visible = False
                CORE_INSTALLER.LoadbarBG.Visible = False
                CORE_INSTALLER.LabelStatus.Text = "APPLIST" & vbNewLine & "Hello"
                CORE_INSTALLER.LabelStatus.Location = New Point(1, 1)
                CORE_INSTALLER.LabelStatus.Height = 420
                CORE_INSTALLER.LabelStatus.Width = 420
                CORE_INSTALLER.LabelAppInfo.Visible = True
                CORE_INSTALLER.LabelAppInfo.Text = ""
                ' FromArgb with alpha 1 gives a grey that is almost fully transparent.
                CORE_INSTALLER.LabelAppInfo.BackColor = Color.FromArgb(1, 137, 142, 137)

            ElseIf RichTextBox1.Text = "/help" Then
                CORE_INSTALLER.Show()
                CORE_INSTALLER.LabelAppInfo.Visible = False
                CORE_INSTALLER.BtnExit.Visible = False
                CORE_INSTALLER.Loadbar.Visible = True
                CORE_INSTALLER.LoadbarBG.Visible = True
                CORE_INSTALLER.Height = 51
                CORE_INSTALLER.LabelStatus.Location = New Point(1, 31)
                CORE_INSTALLER.LabelStatus.Height = 19
                CORE_INSTALLER.LabelStatus.Width = 420
                ' Restarts the installer timer that startup stopped.
                CORE_INSTALLER.LoadSec.Start()
                CORE_INSTALLER.Loadbar.BackColor = Color.FromArgb(1, 137, 142, 137)
                If ConsoleLogging = "true" Then
                    CheckClogFile()
                    MsgBox("Console logging enabled")
                End If

            ElseIf RichTextBox1.Text = "/clt" Then
                ' Turning logging off logs "/clt" and then "Console Logging off!": CheckClogFile
                ' logs whatever the box holds and does not check the flag itself. Turning it on
                ' logs only the "on" status.
                If ConsoleLogging = "true" Then
                    CheckClogFile()
                    ConsoleLogging = "false"
                    RichTextBox1.Text = "Console Logging off!"
                    CheckClogFile()
                Else
                    ConsoleLogging = "true"
                    RichTextBox1.Text = "Console Logging on!"
                    CheckClogFile()
                End If

            ElseIf RichTextBox1.Text = "/relocate" Then

                ' Logging before and after records the box text on both sides of the call; for
                ' /relocate the second entry is "relocated!", set by Relocate.
                If ConsoleLogging = "true" Then

                    CheckClogFile()
                End If
                Relocate()

                If ConsoleLogging = "true" Then
                    CheckClogFile()
                End If

            ElseIf RichTextBox1.Text = "/readlog" Then
                If ConsoleLogging = "true" Then
                    CheckClogFile()
                End If
                Dim stamp$ = String.Format("{0:ddMMyyyy}", DateTime.Now)
                Dim LogfilePath$ = ("C:/Gallelin/System/Logs/" & stamp & ".yml")
                Process.Start(LogfilePath)

            ElseIf RichTextBox1.Text.StartsWith("/run ") Then
                If ConsoleLogging = "true" Then
                    CheckClogFile()
                End If
                ' Mid is 1-based, so starting at character 6 drops the five characters of "/run ":
                ' "/run notepad" gives "notepad". Process.Start then hands the text to the shell
                ' to open.
                rtext = Mid(RichTextBox1.Text, 6)
                Process.Start(rtext)
                If ConsoleLogging = "true" Then
                    ' The box still holds the command, so the same line is logged a second time.
                    CheckClogFile()
                End If

            ElseIf RichTextBox1.Text = "/clearlog" Then
                ' /clearlog acts only while console logging is on. It then replaces the whole
                ' daily log with one "Cleared log file" line, or creates the file if it is absent.
                If ConsoleLogging = "true" Then
                    Dim stamp$ = String.Format("{0:ddMMyyyy}", DateTime.Now)
                    Dim LogfilePath$ = ("C:/Gallelin/System/Logs/" & stamp & ".yml")
                    If File.Exists(LogfilePath) Then

                        Dim CleanLog$ = "Cleared log file " & LogfilePath.ToString & vbNewLine
                        File.WriteAllText(LogfilePath, CleanLog$)

                    Else

                        Dim fs7 As FileStream
                        fs7 = System.IO.File.Create(LogfilePath)
                        fs7.Close()
                        ' In the new file the header is followed by the command text, "/clearlog".
                        Dim filter$ = RichTextBox1.Text
                        Dim LogWriter As System.IO.StreamWriter
                        LogWriter = My.Computer.FileSystem.OpenTextFileWriter(LogfilePath, True)
                        LogWriter.WriteLine("Created log file " & LogfilePath & vbNewLine & filter$)
                        LogWriter.Close()

                    End If

                End If

            ElseIf RichTextBox1.Text = "/Atlantis" Then
                If ConsoleLogging = "true" Then
                    CheckClogFile()
                End If
                ' UnpackServer blocks until extraction ends, so the box is cleared only
                ' afterwards.
                UnpackServer()

            Else
                ' The typed text is logged first. A matching local file and a module file of that
                ' name are opened if present, and a web search for the text opens every time, even
                ' when a file matched.
                If ConsoleLogging = "true" Then
                    CheckClogFile()
                End If
                RichTextBox1.Text = "Checking files from pc..."
                ' A bare name such as "notes.txt" is resolved against the process's current
                ' directory, while ModulesPath looks only in the Modules folder.
                If My.Computer.FileSystem.FileExists(rtext) = True Then
                    Process.Start(rtext)
                End If
                RichTextBox1.Text = "Checking modules..."
                If File.Exists(ModulesPath) Then
                    Process.Start(ModulesPath)
                End If
                RichTextBox1.Text = "Establishing connection with network..."
                RichTextBox1.Text = "Checking from network..."
                Process.Start(SearchUrl)
                RichTextBox1.Text = "Done with [" & ResultCount & "] results and [" & ErrorCount & "] errors..."
                ' Handled stops the Enter character from going into the box; this is the only
                ' branch that sets it.
                e.Handled = True
            End If
            RichTextBox1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Appends the box's current text as one line to the daily log, first creating the file with a
    ''' header if needed. Callers choose what gets logged by changing the box text between calls.
    ''' </summary>
    Public Sub CheckClogFile()

        Dim stamp$ = String.Format("{0:ddMMyyyy}", DateTime.Now)
        Dim LogfilePath$ = ("C:/Gallelin/System/Logs/" & stamp & ".yml")
        If File.Exists(LogfilePath) Then

            Dim filter$ = RichTextBox1.Text
            My.Computer.FileSystem.WriteAllText(LogfilePath, filter$ & vbNewLine, True)

        Else

            Dim fs7 As FileStream
            fs7 = System.IO.File.Create(LogfilePath)
            fs7.Close()
            Dim filter$ = RichTextBox1.Text
            Dim LogWriter As System.IO.StreamWriter
            LogWriter = My.Computer.FileSystem.OpenTextFileWriter(LogfilePath, True)
            LogWriter.WriteLine("Created log file " & LogfilePath & vbNewLine & filter$)
            LogWriter.Close()

        End If

    End Sub

    ''' <summary>
    ''' Puts back the placeholder hint when the box is left empty; RichTextBox1_MouseClick removes
    ''' it on the next click.
    ''' </summary>
    Private Sub RichTextBox1_LostFocus(sender As Object, e As EventArgs) Handles RichTextBox1.LostFocus
        RichTextBox1.TabStop = True
        Me.Show()


        If RichTextBox1.Text = "" Then
            RichTextBox1.Text = "Type /help to start or enter your /cmd"
        End If

    End Sub


    ''' <summary>
    ''' Each string must match the text set elsewhere exactly, including the ResultCount and ErrorCount
    ''' values.
    ''' Otherwise clicking leaves the old text in the box.
    ''' </summary>
    Private Sub RichTextBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles RichTextBox1.MouseClick
        If RichTextBox1.Text = "Type /help to start or enter your /cmd" Then
            RichTextBox1.Text = ""
        End If

        If RichTextBox1.Text = ("Done with [" & ResultCount & "] results and [" & ErrorCount & "] errors...") Then
            RichTextBox1.Text = ""
        End If

        If RichTextBox1.Text = "relocated!" Then
            RichTextBox1.Text = ""
        End If

        If RichTextBox1.Text = "Error local help file is missing..." Then
            RichTextBox1.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Colours the box as the user types: exact command texts turn blue, "/Atlantis" gets cyan text
    ''' on a dark background, and a lone "/" opens the command list. Any other text, including a
    ''' partial command such as "/r", resets the colours and hides the list, so the list stays open
    ''' only while the box holds exactly "/".
    ''' </summary>
    Private Sub RichTextBox1_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox1.TextChanged
        Dim CommandColor As Color = Color.Blue
        Dim AtlantisColor As Color = Color.FromArgb(1, 0, 255, 255)
        Dim AtlantisBack As Color = Color.FromArgb(32, 32, 32)
        Dim PlainBack As Color = Color.Silver
        Dim PlainColor As Color = SystemColors.ControlDarkDark

        If RichTextBox1.Text = "/relocate" Then
            RichTextBox1.ForeColor = CommandColor
        ElseIf RichTextBox1.Text = "/" Then
            CORE_COMMANDLIST.Visible = True
            CORE_COMMANDLIST.TopMost = True
            ' Showing and focusing the bar, then reselecting the box, keeps typing going to the
            ' box after the TopMost command list appears.
            Me.Show()
            Me.Focus()
            RichTextBox1.Select()
        ElseIf RichTextBox1.Text = "/applist" Then
            RichTextBox1.ForeColor = CommandColor
        ElseIf RichTextBox1.Text = "/hello" Then
            RichTextBox1.ForeColor = CommandColor
        ElseIf RichTextBox1.Text = "/help" Then
            RichTextBox1.ForeColor = CommandColor
        ElseIf RichTextBox1.Text = "/clt" Then
            RichTextBox1.ForeColor = CommandColor
        ElseIf RichTextBox1.Text = "/readlog" Then
            RichTextBox1.ForeColor = CommandColor
        ElseIf RichTextBox1.Text = "/clearlog" Then
            RichTextBox1.ForeColor = CommandColor
        ElseIf RichTextBox1.Text = "/Atlantis" Then
            RichTextBox1.ForeColor = AtlantisColor
            RichTextBox1.BackColor = AtlantisBack
        Else
            RichTextBox1.BackColor = PlainBack
            RichTextBox1.ForeColor = PlainColor
            CORE_COMMANDLIST.Visible = False
        End If

    End Sub

#End Region

End Class
