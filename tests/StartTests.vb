Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub GuestSignInOpensTheBarAndMakesTheFolderTree()
        RunTest(Sub()
                    ' Skipping as Guest must show the bar 32 pixels above the working area's
                    ' bottom and hide the sign-in box.
                    SignIn()
                    Assert.True(Forms.CORE.Visible)
                    Assert.False(Forms.AUTH.Visible)
                    Assert.Equal("UserType: Guest", Forms.AUTH.Status.Text)
                    Assert.Equal(Screen.PrimaryScreen.WorkingArea.Height - 32, Forms.CORE.Top)
                    ' C:/Gallelin is a relative path, so it resolves under the test's own
                    ' temporary folder, which RunTest made the current directory.
                    For Each folder As String In {"System/Logs", "Users", "Downloads/Audio", "Modules", "Games", "Servers/AtlantisForever"}
                        Assert.True(Directory.Exists("C:/Gallelin/" & folder), folder)
                    Next
                    Assert.Equal("C:/Gallelin/Users/Guest", Lines("System/Settings.yml")(2))
                    ' Today's log file must already exist after the first start.
                    Assert.True(File.Exists("C:/Gallelin/System/Logs/" & Date.Now.ToString("ddMMyyyy") & ".yml"))
                End Sub)
    End Sub

End Class
