''' <summary>
''' On load, docks the form near the working area's bottom-right corner, 78 pixels above the bottom,
''' and keeps it topmost.
''' </summary>
Public Class CORE_COMMANDLIST
    Private Sub CORE_COMMANDLIST_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim OffsetX As Integer = Me.Width + 69
        Me.Location = New Point(My.Computer.Screen.WorkingArea.Width - OffsetX, My.Computer.Screen.WorkingArea.Height - 78)
        Me.TopMost = True
    End Sub
End Class
