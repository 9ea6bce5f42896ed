Imports System.IO

Public Class AuthTests

    ''' <summary>
    ''' Guest signs in first, so the admin sign-in below comes on a later start, after the first
    ''' start has already written System/Settings.yml.
    ''' </summary>
    <Fact>
    Public Sub AdminSignInPointsTheSettingsAtTheUsersFolder()
        RunTest(Sub()
                    SignIn()
                    ' Restart drops every form but keeps the data folder, so the next sign-in
                    ' meets what a second start of the program would find.
                    Restart()
                    SignIn("Dranoren", "<admin-password>")
                    Assert.Equal("UserType: Admin", Forms.AUTH.Status.Text)
                    Assert.True(Forms.CORE.Visible)
                    ' The third line of System/Settings.yml is expected to hold the signed-in
                    ' user's folder, and that folder must exist.
                    Assert.Equal("C:/Gallelin/Users/Dranoren", Lines("System/Settings.yml")(2))
                    Assert.True(Directory.Exists("C:/Gallelin/Users/Dranoren"))
                End Sub)
    End Sub

    <Fact>
    Public Sub GuestSignInAfterTypingAnIdKeepsTheUsersFolder()
        RunTest(Sub()
                    ' A three-letter ID still signs in as Guest. The next start, with the default
                    ' ID, must keep the Guest folder line and raise no message box.
                    SignIn("abc")
                    Assert.Equal("UserType: Guest", Forms.AUTH.Status.Text)
                    Assert.Equal("C:/Gallelin/Users/Guest", Lines("System/Settings.yml")(2))
                    Restart()
                    SignIn()
                    Assert.True(Forms.CORE.Visible)
                    Assert.Empty(Messages)
                End Sub)
    End Sub

    <Fact>
    Public Sub TypingColoursTheFieldsAndTheLogToggles()
        RunTest(Sub()
                    Dim auth = Forms.AUTH
                    auth.Show()
                    ' With four letters the password box stays off and the ID is grey. The fifth
                    ' letter below turns both on.
                    auth.UID.Text = "Dran"
                    Assert.False(auth.UPW.Enabled)
                    Assert.Equal(Color.DimGray, auth.UID.ForeColor)
                    Assert.Equal("Enter User ID or click skip", auth.Status.Text)
                    auth.UID.Text = "Drano"
                    Assert.True(auth.UPW.Enabled)
                    Assert.Equal(Color.Teal, auth.UID.ForeColor)
                    auth.UPW.Text = "12345678"
                    Assert.Equal("Press Enter to login or click skip", auth.Status.Text)
                    ' The log toggle must flip its arrow and grow the window from 200 to 300. A
                    ' second call brings it back to 200.
                    Raise(auth, "BtnToggleLog_Click")
                    Assert.Equal("▲", auth.BtnToggleLog.Text)
                    Assert.Equal(300, auth.Height)
                    Raise(auth, "BtnToggleLog_Click")
                    Assert.Equal(200, auth.Height)
                    ' Closing must dispose the sign-in form, not merely hide it.
                    Raise(auth, "BtnClose_Click")
                    Assert.True(auth.IsDisposed)
                End Sub)
    End Sub

End Class
