' Runs a login window. On load it fixes the auth mode and the window size. The ID and password
' boxes update a status hint as the user types, and both Enter and the Skip button call CheckAuth.
' CheckAuth compares the typed credentials with one fixed pair: a match rewrites the user-folder
' line of a settings file and opens CORE, and anything else switches to a guest identity and opens
' CORE. AuthMode and AuthStatus are shared by the handlers, so CheckSettings must run first to
' give AuthMode a value their branches recognise.
Imports System.Data.SqlClient
Imports System.IO

Public Class AUTH
    ''' <summary>
    ''' drag is true only between a mouse-down and a mouse-up on Title; mousex and mousey hold the
    ''' cursor's offset from the form's top-left corner, so the window keeps the same grab point
    ''' while it moves.
    ''' </summary>
    Dim drag As Boolean
    Dim mousex As Integer
    Dim mousey As Integer

    ''' <summary>
    ''' AuthMode selects which mode branch each handler takes; a value other than "Optional",
    ''' "Enabled" or "Disabled" matches none of them and leaves AuthStatus unchanged. AuthStatus
    ''' holds the hint last copied into Status.
    ''' </summary>
    Dim AuthStatus As String
    Dim AuthMode As String
    Dim UserType As String

    ''' <summary>
    ''' CheckAuth reads and rewrites this absolute path on an admin match, and the file's third line
    ''' holds the current user's folder.
    ''' </summary>
    Dim SettingsFile As String = "C:/Gallelin/System/Settings.yml"

    Private Sub AUTH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and the Skip button share CheckAuth, so pressing Enter with empty boxes also logs
        ' in as a guest.
        If e.KeyCode = Keys.Enter Then
            CheckAuth()
        Else
            ''Do nothing
        End If
    End Sub

    Private Sub AUTH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Sets AuthMode before the user can type, so the TextChanged handlers find one of their
        ' known modes.
        CheckSettings()


    End Sub

    Private Sub CheckSettings()
        Try
            ' The mode is fixed here rather than read from the settings file, so only the Optional
            ' branch below runs; the other two branches hold the control states for the other
            ' modes.
            AuthMode = "Optional"
            Me.Width = 300
            Me.Height = 200
            If AuthMode = "Optional" Then
                UID.Enabled = True
                RememberUID.Enabled = True
                AuthStatus = "Enter User ID or click Skip"
                EventLog.AppendText("Auth Mode: Optional" & vbCrLf)
            Else
                If AuthMode = "Enabled" Then
                    UID.Enabled = True
                    RememberUID.Enabled = True
                    AuthStatus = "Enter User ID"
                    EventLog.AppendText("Auth Mode: Enabled" & vbCrLf)
                Else
                    If AuthMode = "Disabled" Then
                        UID.Enabled = False
                        RememberUID.Enabled = False
                        AuthStatus = "Click Skip"
                        EventLog.AppendText("Auth Mode: Disabled" & vbCrLf)
                    End If
                End If
            End If
            ' Any exception in this block is caught without a message, leaving the status label
            ' and the log unchanged.
            Status.Text = AuthStatus
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.MouseEnter
        BtnClose.ForeColor = Color.Aqua
    End Sub

    Private Sub BtnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.MouseHover
        BtnClose.ForeColor = Color.Aqua
    End Sub

    Private Sub BtnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.MouseLeave
        BtnClose.ForeColor = Color.Black
    End Sub

    Private Sub BtnToggleLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnToggleLog.Click
        ' The arrow text doubles as the panel state: ▼ means collapsed at 200 pixels high, and ▲
        ' means expanded to 300.
        If BtnToggleLog.Text = "▼" Then
            BtnToggleLog.Text = "▲"
            Me.Height = 300
        Else
            BtnToggleLog.Text = "▼"
            Me.Height = 200
        End If
    End Sub

    Private Sub BtnToggleLog_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnToggleLog.MouseEnter
        BtnToggleLog.ForeColor = Color.Aqua
    End Sub

    Private Sub BtnToggleLog_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnToggleLog.MouseHover
        BtnToggleLog.ForeColor = Color.Aqua
    End Sub

    Private Sub BtnToggleLog_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnToggleLog.MouseLeave
        BtnToggleLog.ForeColor = Color.Black
    End Sub

    Private Sub UID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UID.TextChanged
        ' Five characters counts as a complete ID. For example, "abcd" leaves the text gray and
        ' the password box disabled, while "abcde" turns it teal and enables the password box in
        ' Optional or Enabled mode. These checks only change hints; CheckAuth does not test
        ' lengths.
        If UID.TextLength >= 5 Then
            UID.ForeColor = Color.Teal
            If AuthMode = "Optional" Then
                AuthStatus = "Enter Password or click skip"
                UPW.Enabled = True
            Else
                If AuthMode = "Enabled" Then
                    AuthStatus = "Enter Password"
                    UPW.Enabled = True
                Else
                    If AuthMode = "Disabled" Then
                        AuthStatus = "Click Skip"
                        UPW.Enabled = False
                    End If
                End If
            End If
            Status.Text = AuthStatus
        Else
            UID.ForeColor = Color.DimGray
            ' Disabling the password box does not clear it, so a password typed earlier stays in
            ' UPW.Text and CheckAuth still compares it.
            UPW.Enabled = False
            If AuthMode = "Optional" Then
                AuthStatus = "Enter User ID or click skip"
            Else
                If AuthMode = "Enabled" Then
                    AuthStatus = "Enter User ID"
                Else
                    If AuthMode = "Disabled" Then
                        AuthStatus = "Click Skip"
                    End If
                End If
            End If
            Status.Text = AuthStatus
        End If
    End Sub

    Private Sub UPW_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UPW.TextChanged
        ' This follows the same pattern as the ID box but with an eight-character threshold, for
        ' example seven characters stay gray and eight turn teal.
        If UPW.TextLength >= 8 Then
            UPW.ForeColor = Color.Teal
            If AuthMode = "Optional" Then
                AuthStatus = "Press Enter to login or click skip"
            Else
                If AuthMode = "Enabled" Then
                    AuthStatus = "Press Enter to login"
                Else
                    If AuthMode = "Disabled" Then
                        AuthStatus = "Click Skip"
                    End If
                End If
            End If
            Status.Text = AuthStatus
        Else
            UPW.ForeColor = Color.DimGray
            If AuthMode = "Optional" Then
                AuthStatus = "Enter Password or click skip"
            Else
                If AuthMode = "Enabled" Then
                    AuthStatus = "Enter Password"
                Else
                    If AuthMode = "Disabled" Then
                        AuthStatus = "Click Skip"
                    End If
                End If
            End If
            Status.Text = AuthStatus
        End If
    End Sub

    Private Sub BtnSkipAuth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSkipAuth.Click
        CheckAuth()
    End Sub

    Private Sub BtnSkipAuth_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSkipAuth.MouseEnter
        BtnSkipAuth.ForeColor = Color.Aqua
    End Sub

    Private Sub BtnSkipAuth_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSkipAuth.MouseHover
        BtnSkipAuth.ForeColor = Color.Aqua
    End Sub

    Private Sub BtnSkipAuth_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSkipAuth.MouseLeave
        ' Restores the button's dark gray resting color, which differs from the black the other
        ' two buttons return to.
        BtnSkipAuth.ForeColor = Color.FromArgb(64, 64, 64)
    End Sub

    Private Sub Title_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseDown
        drag = True
        ' Example: with the cursor at x 500 and the form's left edge at 420, mousex becomes 80;
        ' moving the cursor to 600 then places the left edge at 520.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub Title_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseMove
        If drag Then
            ' MouseMove also fires with no button held, so the drag flag keeps the window still
            ' until Title has been pressed.
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub Title_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub

    Sub CheckAuth()
        Try
            ' Only this one fixed ID and password pair takes the admin path; a match on just one
            ' of the two still falls to the guest branch.
            If UID.Text = "Dranoren" And UPW.Text = "<admin-password>" Then
                Status.Text = "UserType: Admin"
                ''Open Settings.yml and point it at the user's home folder based on userID
                Dim SettingsFileLines() As String = File.ReadAllLines(SettingsFile)
                ' Index 2 is the file's third line, so the settings file needs at least three
                ' lines. A missing or shorter file throws, the catch below shows the error, and
                ' CORE does not open and the form does not hide. All other lines are written back
                ' unchanged.
                SettingsFileLines(2) = "C:/Gallelin/Users/" & UID.Text
                File.WriteAllLines(SettingsFile, SettingsFileLines)
                CORE.Show()
                UserType = "Admin"
            Else
                ' Every other input, including an empty or short ID or password, takes this guest
                ' path. The ID box is first overwritten with "Guest", so that its TextChanged
                ' handler does not overwrite the status set after it.
                UID.Text = "Guest"
                Status.Text = "UserType: Guest"
                UserType = "Guest"
                CORE.Show()
            End If
            ' The form is hidden rather than closed after either path, so its controls and fields
            ' stay in memory.
            Me.Hide()
        Catch ex As Exception
            MsgBox("Error: " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a SQL Server connection with a fixed connection string, runs one statement and reports
    ''' each returned row with a message box.
    ''' </summary>
    Sub CheckAuthNew()
        'Connection String

        Dim ConnectionString As String = "Data Source=localhost;Initial Catalog=<database>;User ID=<db-user>;Password=<db-password>"

        Dim SqlStatement As String = "Your SQL Statement Here ,  like Select * from product"

        Dim Result As SqlCommand
        Dim Connection As New SqlConnection(ConnectionString)
        Try
            Connection.Open()
            Result = New SqlCommand(SqlStatement, Connection)

            Dim SqlReader As SqlDataReader = Result.ExecuteReader()
            ' Shows one message per row read, so a statement returning no rows shows none and one
            ' returning ten rows shows ten.
            While SqlReader.Read()
                MsgBox("Connected to database")
            End While

            ' These cleanup calls run only when every step above succeeds; an exception jumps to
            ' the catch, which reports it in a message box instead.
            SqlReader.Close()
            Result.Dispose()
            Connection.Close()
        Catch ex As Exception
            MsgBox("Can not open connection: " & ex.ToString())
        End Try
    End Sub

End Class
