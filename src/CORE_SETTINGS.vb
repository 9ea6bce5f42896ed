Imports System.IO

Public Class CORE_SETTINGS
    ''' <summary>
    ''' The settings file is indexed by line, so it must already have at least four lines. If it has
    ''' fewer, the assignment to readText(3) throws IndexOutOfRangeException, and readText(1)
    ''' likewise needs two lines.
    ''' </summary>
    Dim SettingsFile As String = "C:/Gallelin/System/Settings.yml"
    Dim DefaultThemesFolder As String = "C:/Gallelin/Themes/Default"
    ''' <summary>
    ''' When this is "Dev", Load gives the form a fixed size, centres it and fills the theme list.
    ''' Any other value makes the form cover the working area instead.
    ''' </summary>
    Dim AppMode As String = "Dev"
    Dim AppVersion As String = "1.0a"
    ''' <summary>
    ''' drag and the two offsets are shared by the three Title mouse handlers. Together they let the
    ''' borderless title act as a handle for moving the window.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex, mousey As Integer
    ''' <summary>
    ''' This separator goes between the R, G and B values in theme files, so the file text depends
    ''' on the culture. White is "255,255,255" where the separator is a comma and "255;255;255"
    ''' where it is a semicolon.
    ''' </summary>
    Dim LS As String = Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator
    ''' <summary>
    ''' SaveTheme overwrites this with the saved name, which is then shown in the message for a
    ''' newly created theme.
    ''' </summary>
    Dim SelectedTheme As String = "Fr6g"
    ''' <summary>
    ''' Field initializers run once. This path is built from the first values,
    ''' "C:/Gallelin/Themes/Default/Fr6g.yml", and does not follow later changes to SelectedTheme.
    ''' </summary>
    Dim SetTheme As String = DefaultThemesFolder & "/" & SelectedTheme & ".yml"
    Dim ThmBG As String = "C:/Gallelin/Themes/Default/bg_core.png"

    ''' <summary>
    ''' Load sizes the form, fills and selects the theme list in Dev mode, keeps the form on top,
    ''' and matches the transparency list to the current Opacity. It also copies the account labels
    ''' from the AUTH form, and those are read only here.
    ''' </summary>
    Private Sub CORE_SETTINGS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If AppMode = "Dev" Then
            Me.Height = 600
            Me.Width = 603
            ' Integer division is not used, so the Double result is narrowed to Integer with
            ' banker's rounding. For a 1920x1040 working area this gives (960 - 301.5, 520 - 300)
            ' = (658.5, 220), which becomes (658, 220).
            Me.Location = New Point((My.Computer.Screen.WorkingArea.Width / 2) - (Me.Width / 2), (My.Computer.Screen.WorkingArea.Height / 2) - (Me.Height / 2))
            ' The theme list is the subfolder names under C:/Gallelin/Themes. It replaces the
            ' designer's single "Default" item.
            Dim themes = From dir As String In IO.Directory.GetDirectories("C:/Gallelin/Themes") Select Path.GetFileName(dir)
            ComboBox3.Items.Clear()
            ComboBox3.Items.AddRange(themes.ToArray())
            Dim readText As String() = File.ReadAllLines(SettingsFile)
            ' "Theme: Fr6g" on the second line becomes "Fr6g", which is then matched against the
            ' folder names in the list.
            Dim themeName As String = Replace(readText(1), "Theme: ", "")
            ' When this changes the selection, it raises ComboBox3_SelectedIndexChanged. That
            ' handler writes the same name back and calls CORE.LoadTheme, so together with the
            ' next line LoadTheme can run twice during load.
            ComboBox3.SelectedItem = themeName
            CORE.LoadTheme()
        Else
            Me.Location = New Point(0, 0)
            ' The height leaves 32 pixels free at the bottom. A working area 1040 high gives a
            ' form 1008 high.
            Me.Height = My.Computer.Screen.WorkingArea.Height - 32
            Me.Width = My.Computer.Screen.WorkingArea.Width
        End If
        Me.TopMost = True
        ' Only these four exact Opacity values select an entry; any other value leaves ComboBox2
        ' unselected. Setting SelectedIndex raises ComboBox2_SelectedIndexChanged, which copies
        ' the same opacity onto CORE.
        If Me.Opacity = 1 Then
            ComboBox2.SelectedIndex = 0
        ElseIf Me.Opacity = 0.95 Then
            ComboBox2.SelectedIndex = 1
        ElseIf Me.Opacity = 0.9 Then
            ComboBox2.SelectedIndex = 2
        ElseIf Me.Opacity = 0.85 Then
            ComboBox2.SelectedIndex = 3
        End If
        Label6.Text = "UID: " & AUTH.UID.Text
        Label7.Text = AUTH.Status.Text
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        If ComboBox1.SelectedIndex = 0 Then
            Title.Text = "General Settings"
            CORE_MODULES.Title.Text = "Module Manager"
            ' A single ampersand in label text marks a mnemonic, so "&&" is needed to display one
            ' "&".
            Label1.Text = "Theme && Colors"
            Label2.Text = "Language"
            Label3.Text = "Version: " & AppVersion
            Label4.Text = "Transparency"
            Label5.Text = "My Account"
            CORE.BtnSettings.Text = "Settings"
            CORE.BtnModules.Text = "Modules"
            CORE.BtnDownloads.Text = "Downloads"
            AutoUpdate.Text = "Automatic Updates"
            Btn_Color_BBG.Text = "Button Background Color"
            Btn_Color_BG.Text = "Background Color"
            Btn_Color_BBGh.Text = "Button Background Color (Hover)"
            Btn_Color_BT.Text = "Button Text Color"
            Btn_Color_BTh.Text = "Button Text Color (Hover)"
            Btn_Color_T.Text = "Text Color"
            Btn_Color_TBG.Text = "Text Background Color"
            Btn_SaveTheme.Text = "Save Theme"
            ChkAlwaysTop.Text = "Overlay"
            Dim readText As String() = File.ReadAllLines(SettingsFile)
            readText(0) = "Language: English"
            File.WriteAllLines(SettingsFile, readText)
        End If

        If ComboBox1.SelectedIndex = 1 Then
            Title.Text = "Üldsätted"
            CORE_MODULES.Title.Text = "Mooduli haldur"
            Label1.Text = "Teema && Värvid"
            Label2.Text = "Keel"
            Label3.Text = "Versioon: " & AppVersion
            Label4.Text = "Läbipaistvus"
            Label5.Text = "Minu Konto"
            CORE.BtnSettings.Text = "Sätted"
            CORE.BtnModules.Text = "Moodulid"
            CORE.BtnDownloads.Text = "Allalaadimised"
            AutoUpdate.Text = "Autom. Uuendused"
            Btn_Color_BBG.Text = "Nupu Taustavärv"
            Btn_Color_BG.Text = "Taustavärv"
            Btn_Color_BBGh.Text = "Nupu Taustavärv (Kursori All)"
            Btn_Color_BT.Text = "Nupu Tekstivärv"
            Btn_Color_BTh.Text = "Nupu Tekstivärv (Kursori All)"
            Btn_Color_T.Text = "Tekstivärv"
            Btn_Color_TBG.Text = "Teksti Taustavärv"
            Btn_SaveTheme.Text = "Salvesta Teema"
            ChkAlwaysTop.Text = "Ülekate"
            Dim readText As String() = File.ReadAllLines(SettingsFile)
            readText(0) = "Language: Estonian"
            File.WriteAllLines(SettingsFile, readText)
        End If

        If ComboBox1.SelectedIndex = 2 Then
            Title.Text = "Настройки"
            CORE_MODULES.Title.Text = "Менеджер модуля"
            Label1.Text = "Темы && Цвета"
            Label2.Text = "Язык"
            Label3.Text = "Версия: " & AppVersion
            Label4.Text = "Прозрачность"
            Label5.Text = "Мой аккаунт"
            CORE.BtnSettings.Text = "Настройки"
            CORE.BtnModules.Text = "Модули"
            CORE.BtnDownloads.Text = "Загрузки"
            AutoUpdate.Text = "Авт-ом. Обновления"
            Btn_Color_BBG.Text = "Цвет фона кнопки"
            Btn_Color_BG.Text = "Фоновый цвет"
            Btn_Color_BBGh.Text = "Кнопка цвета фона (под курсором)"
            Btn_Color_BT.Text = "Кнопка цвета текста"
            Btn_Color_BTh.Text = "Кнопка цвета текста (под курсором)"
            Btn_Color_T.Text = "Цвет текста"
            Btn_Color_TBG.Text = "Цвет фона текста"
            Btn_SaveTheme.Text = "Сохранить тему"
            ChkAlwaysTop.Text = "Оверлей"
            Dim readText As String() = File.ReadAllLines(SettingsFile)
            readText(0) = "Language: Russian"
            File.WriteAllLines(SettingsFile, readText)
        End If
    End Sub
    ''' <summary>
    ''' Every colour button follows the same pattern. Any dialog result other than Cancel applies
    ''' the colour to a fixed group of controls and to the matching CPre_ swatch. SaveTheme reads
    ''' only the swatches, so the swatch colour is what gets saved.
    ''' </summary>
    Private Sub Btn_Color_BG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Color_BG.Click
        If Not ColorDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            CORE.BackColor = ColorDialog1.Color
            Me.BackColor = ColorDialog1.Color
            CPre_BG.BackColor = ColorDialog1.Color
            ' Label3 follows the window background here, not the text background that the next
            ' handler sets.
            Label3.BackColor = ColorDialog1.Color
        End If
    End Sub
    Private Sub Btn_Color_TBG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Color_TBG.Click
        If Not ColorDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Title.BackColor = ColorDialog1.Color
            Label1.BackColor = ColorDialog1.Color
            Label2.BackColor = ColorDialog1.Color
            AutoUpdate.BackColor = ColorDialog1.Color
            CPre_TBG.BackColor = ColorDialog1.Color
        End If
    End Sub
    ''' <summary>
    ''' The button background goes to four CORE buttons and to the seven colour buttons on this
    ''' form.
    ''' </summary>
    Private Sub Btn_Color_BBG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Color_BBG.Click
        If Not ColorDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            CORE.BtnSettings.BackColor = ColorDialog1.Color
            CORE.BtnModules.BackColor = ColorDialog1.Color
            CORE.BtnClose.BackColor = ColorDialog1.Color
            CORE.BtnToTray.BackColor = ColorDialog1.Color
            Btn_Color_BG.BackColor = ColorDialog1.Color
            Btn_Color_TBG.BackColor = ColorDialog1.Color
            Btn_Color_BBG.BackColor = ColorDialog1.Color
            Btn_Color_BBGh.BackColor = ColorDialog1.Color
            Btn_Color_T.BackColor = ColorDialog1.Color
            Btn_Color_BT.BackColor = ColorDialog1.Color
            Btn_Color_BTh.BackColor = ColorDialog1.Color
            CPre_BBG.BackColor = ColorDialog1.Color
        End If
    End Sub
    ''' <summary>
    ''' The two hover colours only change their swatches. Their effect on this form is seen only in
    ''' what SaveTheme writes.
    ''' </summary>
    Private Sub Btn_Color_BBGh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Color_BBGh.Click
        If Not ColorDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            CPre_BBGh.BackColor = ColorDialog1.Color
        End If
    End Sub
    Private Sub Btn_Color_T_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Color_T.Click
        If Not ColorDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Title.ForeColor = ColorDialog1.Color
            Label1.ForeColor = ColorDialog1.Color
            Label2.ForeColor = ColorDialog1.Color
            Label3.ForeColor = ColorDialog1.Color
            Label4.ForeColor = ColorDialog1.Color
            Label5.ForeColor = ColorDialog1.Color
            Label6.ForeColor = ColorDialog1.Color
            Label7.ForeColor = ColorDialog1.Color
            Label8.ForeColor = ColorDialog1.Color
            ChkAlwaysTop.ForeColor = ColorDialog1.Color
            AutoUpdate.ForeColor = ColorDialog1.Color
            ' The text colour is shown as the swatch's BackColor, since ForeColor would not be
            ' visible on an empty swatch.
            CPre_T.BackColor = ColorDialog1.Color
        End If
    End Sub
    Private Sub Btn_Color_BT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Color_BT.Click
        If Not ColorDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            CORE.BtnSettings.ForeColor = ColorDialog1.Color
            CORE.BtnModules.ForeColor = ColorDialog1.Color
            CORE.BtnClose.ForeColor = ColorDialog1.Color
            CORE.BtnToTray.ForeColor = ColorDialog1.Color
            Btn_Color_BG.ForeColor = ColorDialog1.Color
            Btn_Color_TBG.ForeColor = ColorDialog1.Color
            Btn_Color_BBG.ForeColor = ColorDialog1.Color
            Btn_Color_BBGh.ForeColor = ColorDialog1.Color
            Btn_Color_T.ForeColor = ColorDialog1.Color
            Btn_Color_BT.ForeColor = ColorDialog1.Color
            Btn_Color_BTh.ForeColor = ColorDialog1.Color
            CPre_BT.BackColor = ColorDialog1.Color
        End If
    End Sub
    Private Sub Btn_Color_BTh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Color_BTh.Click
        If Not ColorDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            CPre_BTh.BackColor = ColorDialog1.Color
        End If
    End Sub
    ''' <summary>
    ''' Indexes 0 to 3 map to opacities 1, 0.95, 0.9 and 0.85, and both forms get the same value so
    ''' they stay matched. Index -1 changes nothing.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox2.SelectedIndex = 0 Then
            Me.Opacity = 1
            CORE.Opacity = 1
        End If
        If ComboBox2.SelectedIndex = 1 Then
            Me.Opacity = 0.95
            CORE.Opacity = 0.95
        End If
        If ComboBox2.SelectedIndex = 2 Then
            Me.Opacity = 0.9
            CORE.Opacity = 0.9
        End If
        If ComboBox2.SelectedIndex = 3 Then
            Me.Opacity = 0.85
            CORE.Opacity = 0.85
        End If
    End Sub
    Private Sub Title_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseDown
        drag = True
        ' The offset is the cursor's position relative to the form's corner. A cursor at (500,
        ' 300) over a form at (400, 250) stores (100, 50). Moving to (600, 320) then puts the form
        ' at (500, 270), which keeps the grabbed point under the cursor.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub Title_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub
    Private Sub Title_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub
    Private Sub ChkAlwaysTop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAlwaysTop.CheckedChanged
        ' Overlay affects only CORE; this form was already made TopMost in Load.
        If ChkAlwaysTop.CheckState = CheckState.Checked Then : CORE.TopMost = True
        Else : CORE.TopMost = False
        End If
    End Sub
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checked moves CORE to the left edge, 8 pixels below the bottom of the working area, and
    ''' disables its RichTextBox. Unchecked puts its top 32 pixels above that bottom edge. For a
    ''' working area 1040 high, that is y = 1048 versus y = 1008.
    ''' </summary>
    Private Sub ChkGamingMode_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGamingMode.CheckedChanged
        If ChkGamingMode.CheckState = CheckState.Checked Then
            CORE.Location = New Point(0, My.Computer.Screen.WorkingArea.Height + 8)
            CORE.RichTextBox1.Enabled = False
        Else
            CORE.Location = New Point(0, My.Computer.Screen.WorkingArea.Height - 32)
            CORE.RichTextBox1.Enabled = True
        End If
    End Sub
    Private Sub AutoUpdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoUpdate.CheckedChanged
        If AutoUpdate.CheckState = CheckState.Checked Then
            Dim readText As String() = File.ReadAllLines(SettingsFile)
            readText(3) = "AutoUpdate: Enabled"
            File.WriteAllLines(SettingsFile, readText)
        Else
            Dim readText As String() = File.ReadAllLines(SettingsFile)
            readText(3) = "AutoUpdate: Disabled"
            File.WriteAllLines(SettingsFile, readText)
        End If
    End Sub
    Private Sub ThemeName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThemeName.TextChanged
        ' The reserved name "Default" is drawn grey, and any other name is drawn green. The first
        ' FromArgb argument is alpha.
        If ThemeName.Text = "Default" Then
            ThemeName.ForeColor = Color.FromArgb(1, 64, 64, 64)
        Else
            ThemeName.ForeColor = Color.FromArgb(1, 64, 128, 64)
        End If
    End Sub
    Private Sub Btn_SaveTheme_Click(sender As Object, e As EventArgs) Handles Btn_SaveTheme.Click
        SaveTheme()
    End Sub
    ''' <summary>
    ''' SaveTheme refuses an empty name and the name "Default". For any other name it writes a theme
    ''' folder and file named after the text, then makes that theme the selected one.
    ''' </summary>
    Sub SaveTheme()
        If ThemeName.Text = "" Then
            MsgBox("You must provide name for Theme to save it...")
        Else
            If ThemeName.Text = "Default" Then
                MsgBox("[UAD] You dont have permission to overwrite Default design!")
            Else
                SelectedTheme = ThemeName.Text
                ' A theme saved again under its name is written anew; only a new one joins the list.
                Dim NewTheme As Boolean = Not Directory.Exists("C:/Gallelin/Themes/" & ThemeName.Text)
                ' CreateDirectory does nothing when the folder already exists, so re-saving a
                ' theme reaches the writer without error.
                Directory.CreateDirectory("C:/Gallelin/Themes/" & ThemeName.Text)
                ' The file is written from the start, so an existing theme takes the new colours.
                ' Line order is BG, TBG, BBG, BBGh, T, BT, BTh. Alpha is not stored.
                Dim objWriter As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter("C:/Gallelin/Themes/" & ThemeName.Text & "/" & ThemeName.Text & ".yml", False)
                ' Each line is one swatch's red, green and blue. Dodger blue (30, 144, 255) with a
                ' comma separator is written as "30,144,255".
                objWriter.WriteLine(CPre_BG.BackColor.R.ToString() & LS & CPre_BG.BackColor.G.ToString() & LS & CPre_BG.BackColor.B.ToString())
                objWriter.WriteLine(CPre_TBG.BackColor.R.ToString() & LS & CPre_TBG.BackColor.G.ToString() & LS & CPre_TBG.BackColor.B.ToString())
                objWriter.WriteLine(CPre_BBG.BackColor.R.ToString() & LS & CPre_BBG.BackColor.G.ToString() & LS & CPre_BBG.BackColor.B.ToString())
                objWriter.WriteLine(CPre_BBGh.BackColor.R.ToString() & LS & CPre_BBGh.BackColor.G.ToString() & LS & CPre_BBGh.BackColor.B.ToString())
                objWriter.WriteLine(CPre_T.BackColor.R.ToString() & LS & CPre_T.BackColor.G.ToString() & LS & CPre_T.BackColor.B.ToString())
                objWriter.WriteLine(CPre_BT.BackColor.R.ToString() & LS & CPre_BT.BackColor.G.ToString() & LS & CPre_BT.BackColor.B.ToString())
                objWriter.WriteLine(CPre_BTh.BackColor.R.ToString() & LS & CPre_BTh.BackColor.G.ToString() & LS & CPre_BTh.BackColor.B.ToString())

                ' The opacity uses the current culture's decimal mark, as LoadTheme reads it. With
                ' no transparency selected, this line is left out and the file has seven lines.
                If ComboBox2.SelectedIndex = 0 Then
                    objWriter.WriteLine("1")
                ElseIf ComboBox2.SelectedIndex = 1 Then
                    objWriter.WriteLine(CStr(0.95))
                ElseIf ComboBox2.SelectedIndex = 2 Then
                    objWriter.WriteLine(CStr(0.9))
                ElseIf ComboBox2.SelectedIndex = 3 Then
                    objWriter.WriteLine(CStr(0.85))
                End If
                ' Closing flushes the buffered lines to the file before the list and the settings
                ' file are updated.
                objWriter.Close()
                If NewTheme Then
                    MsgBox("Your Theme was saved as " & SelectedTheme & ".yml")
                    Try
                        ' Items cannot be changed while a DataSource is bound, so the binding is
                        ' cleared before the new name is inserted at the top of the list.
                        ComboBox3.DataSource = Nothing
                        ComboBox3.Items.Insert(0, ThemeName.Text)
                    Catch ex As Exception
                        MsgBox("Error adding items to ComboBox3!" & ex.ToString())
                    End Try
                    Try
                        ComboBox3.SelectedItem = ThemeName.Text
                    Catch ex As Exception
                        MsgBox("Error selecting items in ComboBox3!")
                    End Try
                Else
                    ' For an existing folder, the settings line is rewritten, and the name keeps its
                    ' place in the list.
                    Dim readText As String() = File.ReadAllLines(SettingsFile)
                    readText(1) = "Theme: " & ThemeName.Text
                    File.WriteAllLines(SettingsFile, readText)
                    MsgBox("Your Theme was saved as " & ThemeName.Text & ".yml")
                    ComboBox3.SelectedItem = ThemeName.Text
                End If
            End If
        End If
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' The settings file is updated before CORE.LoadTheme runs, so anything LoadTheme reads
        ' from that file already names the newly chosen theme. The displayed Text is stored, which
        ' is the selected name.
        Dim readText As String() = File.ReadAllLines(SettingsFile)
        readText(1) = "Theme: " & ComboBox3.Text
        File.WriteAllLines(SettingsFile, readText)
        CORE.LoadTheme()
    End Sub
End Class
