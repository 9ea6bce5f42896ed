Imports System.IO

Public Class SettingsTests

    ' A first start, then the Settings button.
    Private Shared Function OpenSettings() As Global.pelmetro.CORE_SETTINGS
        ' The first start writes the Default theme and Settings.yml, which the tests below read
        ' and change.
        SignIn()
        Forms.CORE_SETTINGS.Show()
        Return Forms.CORE_SETTINGS
    End Function

    <Fact>
    Public Sub SettingsListsTheThemeFolders()
        RunTest(Sub()
                    SignIn()
                    ' Dark is made after sign-in but before Settings is first shown, and the list
                    ' must still include it.
                    Directory.CreateDirectory("C:/Gallelin/Themes/Dark")
                    Forms.CORE_SETTINGS.Show()
                    ' The items are sorted before comparing because the order in which folders
                    ' come back is not fixed.
                    Assert.Equal({"Dark", "Default"}, Forms.CORE_SETTINGS.ComboBox3.Items.Cast(Of String)().OrderBy(Function(t) t))
                    Assert.Equal("Default", Forms.CORE_SETTINGS.ComboBox3.SelectedItem)
                End Sub)
    End Sub

    <Fact>
    Public Sub LanguageIsSavedAndAppliedOnTheNextStart()
        RunTest(Sub()
                    ' Index 1 must write Estonian into the first line of Settings.yml at once and
                    ' retranslate the open bar.
                    OpenSettings().ComboBox1.SelectedIndex = 1
                    Assert.Equal("Language: Estonian", Lines("System/Settings.yml")(0))
                    Assert.Equal("Sätted", Forms.CORE.BtnSettings.Text)
                    Restart()
                    SignIn()
                    ' The next start must read the language back, both in the bar's text and in
                    ' the box's index.
                    Assert.Equal("Moodulid", Forms.CORE.BtnModules.Text)
                    Assert.Equal(1, Forms.CORE_SETTINGS.ComboBox1.SelectedIndex)
                End Sub)
    End Sub

    <Fact>
    Public Sub SettingsChangeTheBarAndTheAccountShowsTheUser()
        RunTest(Sub()
                    Dim settings = OpenSettings()
                    ' Index 3 of this box is expected to set the bar's opacity to 0.85.
                    settings.ComboBox2.SelectedIndex = 3
                    Assert.Equal(0.85, Forms.CORE.Opacity)
                    settings.ChkAlwaysTop.Checked = False
                    Assert.False(Forms.CORE.TopMost)
                    settings.ChkGamingMode.Checked = True
                    ' Gaming mode is expected to put the bar's top 8 pixels below the working
                    ' area's bottom and to disable the command box.
                    Assert.Equal(Screen.PrimaryScreen.WorkingArea.Height + 8, Forms.CORE.Top)
                    Assert.False(Forms.CORE.RichTextBox1.Enabled)
                    ' It is turned on and then off, so the fourth line of Settings.yml must show
                    ' the last change.
                    settings.AutoUpdate.Checked = True
                    settings.AutoUpdate.Checked = False
                    Assert.Equal("AutoUpdate: Disabled", Lines("System/Settings.yml")(3))
                    ' The account labels show the Guest ID and user type from the default sign-in.
                    Assert.Equal("UID: Guest", settings.Label6.Text)
                    Assert.Equal("UserType: Guest", settings.Label7.Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub ThemeSavedWithTransparencyComesBackWhenPicked()
        RunTest(Sub()
                    Dim settings = OpenSettings()
                    ' Index 2 is saved into Glass. The switch to index 0 and to Default first sets
                    ' opacity to 1.0, so the later 0.9 can only come from Glass.yml.
                    settings.ComboBox2.SelectedIndex = 2
                    settings.ThemeName.Text = "Glass"
                    settings.SaveTheme()
                    Assert.Equal({"Your Theme was saved as Glass.yml"}, Messages)
                    settings.ComboBox2.SelectedIndex = 0
                    settings.ComboBox3.SelectedItem = "Default"
                    Assert.Equal(1.0, Forms.CORE.Opacity)
                    settings.ComboBox3.SelectedItem = "Glass"
                    Assert.Equal("Theme: Glass", Lines("System/Settings.yml")(1))
                    Assert.Equal(0.9, Forms.CORE.Opacity)
                End Sub)
    End Sub

    <Fact>
    Public Sub SavingUnderAnExistingNameRewritesThatTheme()
        RunTest(Sub()
                    Dim settings = OpenSettings()
                    ' Saving Dark twice, with a new background in between, must rewrite the same
                    ' file. Its first line then holds 128, 0 and 0, joined by the culture's list
                    ' separator.
                    settings.ThemeName.Text = "Dark"
                    settings.SaveTheme()
                    settings.CPre_BG.BackColor = Color.FromArgb(128, 0, 0)
                    settings.SaveTheme()
                    Dim ls As String = Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator
                    Assert.Equal("128" & ls & "0" & ls & "0", Lines("Themes/Dark/Dark.yml")(0))
                    ' The saved theme must also become the picked one and be written into
                    ' Settings.yml.
                    Assert.Equal("Dark", settings.ComboBox3.SelectedItem)
                    Assert.Equal("Theme: Dark", Lines("System/Settings.yml")(1))
                End Sub)
    End Sub

    <Fact>
    Public Sub SaveThemeRefusesAnEmptyNameAndDefault()
        RunTest(Sub()
                    Dim settings = OpenSettings()
                    ' An empty name and the name Default must each raise their own message and
                    ' write nothing, leaving Default as the only theme folder.
                    settings.ThemeName.Text = ""
                    settings.SaveTheme()
                    settings.ThemeName.Text = "Default"
                    settings.SaveTheme()
                    Assert.Equal({"You must provide name for Theme to save it...", "[UAD] You dont have permission to overwrite Default design!"}, Messages)
                    Assert.Equal({"Default"}, Directory.GetDirectories("C:/Gallelin/Themes").Select(Function(d) Path.GetFileName(d)))
                End Sub)
    End Sub

End Class
