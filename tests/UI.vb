''' <summary>
''' Starts the program as modMain.Main does, on one UI thread, and lets the tests act on its forms
''' there: Mono's WinForms wants every form touched from the thread that created it.
''' </summary>
Module UI
    Public TrialNotice As String
    Public TrialNotices As Integer
    Private Started As Boolean

    ''' <summary>Starts the program once a process and goes on behind the trial notice.</summary>
    Sub Start()
        If Started Then Return
        Started = True
        Dim loaded As New ManualResetEvent(False)
        ' The forms are created on this thread, as modMain's fields are first read here; a Load
        ' handler added after the program's own runs when Load has finished. A timer of this
        ' thread runs the tests' calls, in modal loops too (Control.Invoke from another thread stalls
        ' Mono when the form recreates its handle).
        Dim t As New Thread(Sub()
                                AddHandler fMain.Load, Sub() loaded.Set()
                                Target = New Control()
                                Target.CreateControl()
                                Dim pump As New Windows.Forms.Timer With {.Interval = 20}
                                AddHandler pump.Tick, AddressOf Drain
                                pump.Start()
                                modMain.Main()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Do Until loaded.WaitOne(50)
            Dim about As frmAbout = OpenForm(Of frmAbout)()
            If about IsNot Nothing Then
                TrialNotice = Run(Function() about.btnOK.Text)
                TrialNotices += 1
                Run(Sub() about.btnOK.PerformClick())
            End If
        Loop
        ' A process that ends with the program still open closes it as a user does, then ends at
        ' once: Mono would finalize the forms of the live UI thread, some after their fonts.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                             If fMain.IsDisposed Then Return
                                                             Run(Sub() fMain.Close())
                                                             ExitNow(Environment.ExitCode)
                                                         End Sub
    End Sub

    ''' <summary>A window of the UI thread that, unlike the forms, keeps its handle.</summary>
    Private Target As Control
    Private ReadOnly Calls As New Collections.Concurrent.ConcurrentQueue(Of Action)

    Private Sub Drain(ByVal sender As Object, ByVal e As EventArgs)
        Dim a As Action = Nothing
        ' Each call is queued on this thread, so one that opens a modal window leaves the timer
        ' free to run the next calls in that window's loop.
        Do While Calls.TryDequeue(a)
            Target.BeginInvoke(a)
        Loop
    End Sub

    ''' <summary>Runs an action on the UI thread without waiting, for one that opens a modal window.</summary>
    Sub Post(ByVal a As Action)
        Calls.Enqueue(a)
    End Sub

    Sub Run(ByVal a As Action)
        Run(Function()
                a()
                Return True
            End Function)
    End Sub

    Function Run(Of T)(ByVal f As Func(Of T)) As T
        Dim done As New ManualResetEvent(False)
        Dim result As T, fault As Exception = Nothing
        Post(Sub()
                 Try
                     result = f()
                 Catch ex As Exception
                     fault = ex
                 End Try
                 done.Set()
             End Sub)
        If Not done.WaitOne(30000) Then Throw New TimeoutException("UI thread")
        If fault IsNot Nothing Then Throw New Reflection.TargetInvocationException(fault)
        Return result
    End Function

    ''' <summary>Waits up to 10 seconds for a condition read on the UI thread, as the window manager acts in its own time.</summary>
    Function WaitUntil(ByVal f As Func(Of Boolean)) As Boolean
        For i As Integer = 1 To 200
            If Run(f) Then Return True
            Thread.Sleep(50)
        Next
        Return False
    End Function

    ''' <summary>
    ''' The open form of type T, if any. A message box open on the way is answered OK and its
    ''' caption written to stdout.
    ''' </summary>
    Function OpenForm(Of T As Form)() As T
        Return Run(Function()
                       Dim box As Form = MessageBoxOpen()
                       If box IsNot Nothing Then
                           Console.WriteLine("message: " & box.Text)
                           box.DialogResult = DialogResult.OK
                       End If
                       Return Application.OpenForms.OfType(Of T)().LastOrDefault(Function(f) f.Visible)
                   End Function)
    End Function

    Function WaitFor(Of T As Form)() As T
        For i As Integer = 1 To 300
            Dim found As T = OpenForm(Of T)()
            If found IsNot Nothing Then Return found
            Thread.Sleep(50)
        Next
        Throw New TimeoutException(GetType(T).Name)
    End Function

    Private Function MessageBoxOpen() As Form
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm")
    End Function

    ''' <summary>
    ''' Waits for the message box that a posted action opened, answers it and returns its caption
    ''' once the box has closed, so that the code after the box has run.
    ''' </summary>
    Function Answer(Optional ByVal result As DialogResult = DialogResult.OK) As String
        For i As Integer = 1 To 300
            Dim caption As String = Run(Function()
                                            Dim box As Form = MessageBoxOpen()
                                            If box Is Nothing Then Return Nothing
                                            box.DialogResult = result
                                            Return box.Text
                                        End Function)
            If caption IsNot Nothing Then
                WaitUntil(Function() MessageBoxOpen() Is Nothing)
                Return caption
            End If
            Thread.Sleep(50)
        Next
        Throw New TimeoutException("message box")
    End Function

    ''' <summary>Calls a form's event handler, private ones too, as its event would.</summary>
    Sub Fire(ByVal target As Object, ByVal handler As String, Optional ByVal sender As Object = Nothing, Optional ByVal e As EventArgs = Nothing)
        Dim m As MethodInfo = target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        Dim kind As Type = m.GetParameters()(1).ParameterType
        If e Is Nothing AndAlso kind Is GetType(MouseEventArgs) Then e = New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
        If e Is Nothing AndAlso kind Is GetType(EventArgs) Then e = EventArgs.Empty
        m.Invoke(target, New Object() {sender, e})
    End Sub

    Private Declare Sub ExitNow Lib "libc" Alias "_exit" (ByVal status As Integer)
    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    Private Declare Function close Lib "libc" (ByVal fd As Integer) As Integer

    ''' <summary>
    ''' Runs an action on the UI thread and returns what it wrote to stderr, where the stand-ins
    ''' for the sound device and the machine clock record their calls.
    ''' </summary>
    Function Stderr(ByVal a As Action) As String
        Dim file As String = IO.Path.GetTempFileName()
        Dim saved As Integer = dup(2)
        Using s As New IO.FileStream(file, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite)
            dup2(CInt(s.SafeFileHandle.DangerousGetHandle()), 2)
            Try
                Run(a)
                Console.Error.Flush()
            Finally
                dup2(saved, 2)
                close(saved)
            End Try
        End Using
        Return IO.File.ReadAllText(file)
    End Function
End Module
