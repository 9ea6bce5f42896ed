Namespace My

    ''' <summary>
    ''' The start: AUTH is the main form. The application closes after the main form closes
    ''' (the default shutdown style), which CORE's close button does through AUTH.Close.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.pelmetro.AUTH
        End Sub

    End Class

End Namespace
