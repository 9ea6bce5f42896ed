Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs each test on one UI thread, as the program runs: its forms are the My.Forms default
''' instances, which are kept one set a thread. A test starts in a new empty data folder as the
''' current directory, with no form left from an earlier test, and every MsgBox is answered from a
''' timer, with the button named Answer or else the first, after its text is kept in Messages.
''' </summary>
Friend Module Program
    Friend Answer As String
    Friend ReadOnly Messages As New List(Of String)
    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private UIThread As Thread

    Friend ReadOnly Property Forms As Global.pelmetro.My.MyProject.MyForms
        Get
            Return Global.pelmetro.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs a test on the UI thread in a new data folder, where a first start finds the
    ''' theme backgrounds unless downloads is set.</summary>
    Friend Sub RunTest(ByVal body As Action, Optional ByVal downloads As Boolean = False)
        SyncLock Work
            If UIThread Is Nothing Then
                UIThread = New Thread(AddressOf Pump) With {.IsBackground = True}
                UIThread.SetApartmentState(ApartmentState.STA)
                UIThread.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         Restart()
                         Answer = "OK"
                         Messages.Clear()
                         Dim folder As String = Path.Combine(Path.GetTempPath(), "pelmetro-" & Guid.NewGuid().ToString("N"))
                         Directory.CreateDirectory(folder & "/C:/Gallelin/Themes/Default")
                         Environment.CurrentDirectory = folder
                         If Not downloads Then
                             Using blank As New Bitmap(1, 1)
                                 blank.Save("C:/Gallelin/Themes/Default/bg_core.png", Imaging.ImageFormat.Png)
                                 blank.Save("C:/Gallelin/Themes/Default/bg_settings.png", Imaging.ImageFormat.Png)
                             End Using
                         End If
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Pump()
        ' An exception in an event handler reaches the test instead of a modal error dialog.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        Dim answering As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler answering.Tick, AddressOf AnswerMessageBoxes
        answering.Start()
        For Each body As Action In Work.GetConsumingEnumerable()
            body()
        Next
    End Sub

    Private Sub AnswerMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If box.GetType().Name = "MessageBoxForm" Then
                Messages.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                Dim buttons = box.Controls.OfType(Of Button)()
                Dim button As Button = If(buttons.FirstOrDefault(Function(b) b.Text = Answer), buttons.First())
                button.PerformClick()
            End If
        Next
    End Sub

    ''' <summary>Ends every form, as closing the program does; the data folder stays.</summary>
    Friend Sub Restart()
        With Forms
            .AUTH = Nothing
            .CORE = Nothing
            .CORE_SETTINGS = Nothing
            .CORE_MODULES = Nothing
            .CORE_INSTALLER = Nothing
            .CORE_COMMANDLIST = Nothing
        End With
    End Sub

    ''' <summary>Skip on the sign-in box (the default ID "Guest").</summary>
    Friend Sub SignIn(Optional ByVal id As String = Nothing, Optional ByVal password As String = "")
        Forms.AUTH.Show()
        If id IsNot Nothing Then Forms.AUTH.UID.Text = id
        Forms.AUTH.UPW.Text = password
        Forms.AUTH.CheckAuth()
    End Sub

    ''' <summary>Lets the forms work (timers, downloads, clicks) until the condition holds.</summary>
    Friend Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Do Until condition() OrElse Date.Now > deadline
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Assert.True(condition(), "timed out")
    End Sub

    ''' <summary>Runs the body with the servers out of reach, as when the network is down: nothing
    ''' listens on port 1, so every download fails at once.</summary>
    Friend Sub Offline(ByVal body As Action)
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:1/")
        Try
            body()
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub

    ''' <summary>Calls a form's private event handler, as a click or key press does.</summary>
    Friend Sub Raise(ByVal form As Form, ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {form, If(e, EventArgs.Empty)})
    End Sub

    Friend Function Lines(ByVal file As String) As String()
        Return IO.File.ReadAllLines("C:/Gallelin/" & file)
    End Function
End Module
