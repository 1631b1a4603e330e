Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports The_Big_Picture

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one thread of their own, as the program does, with its settings
''' and trial record in a folder of the test run's own.
''' </summary>
Friend Module UI
    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Friend ReadOnly Home As String = begin()

    Private Function begin() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "bigpicture-tests-" & Process.GetCurrentProcess.Id)
        Directory.CreateDirectory(folder)
        ' The trial record is written beside the configuration folder, as "config\<name>.ini".
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(folder, "config"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(folder, "data"))
        Dim loop_ As New Thread(Sub()
                                    For Each action As Action In work.GetConsumingEnumerable()
                                        action()
                                    Next
                                End Sub)
        loop_.IsBackground = True
        loop_.SetApartmentState(ApartmentState.STA)
        loop_.Start()
        Return folder
    End Function

    ''' <summary>Runs the action on the forms' thread and hands back what it threw.</summary>
    Friend Sub Run(ByVal action As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            work.Add(Sub()
                         Try
                             action()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Lets the forms work, as the program's message loop would, until condition holds.</summary>
    Friend Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 15)
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > deadline Then Throw New TimeoutException("condition not met in " & seconds & " s")
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    Friend Sub Pause(ByVal milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        WaitFor(Function() Now >= until)
    End Sub

    ''' <summary>
    ''' Answers the modal dialogs that open next, one step each, as a user would: a step gets the
    ''' dialog's form.
    ''' </summary>
    Friend Sub Answer(ByVal ParamArray steps() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(steps)
        Dim seen As New List(Of Form)
        Dim timer As New Windows.Forms.Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   For Each dialog As Form In Application.OpenForms
                                       If dialog.Modal AndAlso dialog.Visible AndAlso Not seen.Contains(dialog) Then
                                           seen.Add(dialog)
                                           pending.Dequeue()(dialog)
                                           Exit For
                                       End If
                                   Next
                                   If pending.Count = 0 Then timer.Dispose()
                               End Sub
        timer.Start()
    End Sub

    Friend Function Says(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(dialog) dialog.DialogResult = result
    End Function

    Friend ReadOnly Property Forms As Global.The_Big_Picture.My.MyProject.MyForms
        Get
            Return Global.The_Big_Picture.My.MyProject.Forms
        End Get
    End Property

    Friend ReadOnly Property Main As Form1
        Get
            Return Forms.Form1
        End Get
    End Property

    Friend ReadOnly Property Settings As Global.The_Big_Picture.My.MySettings
        Get
            Return Global.The_Big_Picture.My.MySettings.Default
        End Get
    End Property

    ''' <summary>A first start: no settings and no trial record, then Form1 through its Load.</summary>
    Friend Sub FirstStart()
        For Each record As String In Directory.GetFiles(Home, "*6tfgssj78*")
            File.Delete(record)
        Next
        Settings.Reset()
        Start()
    End Sub

    ''' <summary>Closes what the last test left open, then starts Form1 again.</summary>
    Friend Sub Start()
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToArray
            If TypeOf open Is Form1 Then Field(open, "hasImage") = False
            open.Close()
        Next
        Forms.Form1 = Nothing
        Forms.Help = Nothing
        Forms.Options = Nothing
        Forms.progress = Nothing
        Forms.SaveOptions = Nothing
        Forms.SlideshowPref = Nothing
        Main.Show()
        Application.DoEvents()
    End Sub

    <DllImport("libX11.so.6")>
    Private Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
    End Function

    <DllImport("libX11.so.6")>
    Private Function XQueryTree(ByVal display As IntPtr, ByVal window As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
    End Function

    Private ReadOnly display As IntPtr = XOpenDisplay(IntPtr.Zero)

    ''' <summary>Where the form's top-level X window stands among the others, 0 the lowest.</summary>
    Friend Function Stacking(ByVal form As Form) As Integer
        Dim window As IntPtr = form.Handle, root, parent, children As IntPtr, count As Integer
        Do
            XQueryTree(display, window, root, parent, children, count)
            If parent = root Then Exit Do
            window = parent
        Loop
        XQueryTree(display, root, root, parent, children, count)
        For position As Integer = 0 To count - 1
            If Marshal.ReadIntPtr(children, position * IntPtr.Size) = window Then Return position
        Next
        Return -1
    End Function

    ''' <summary>Reaches a private member of Form1.</summary>
    Friend Property Field(ByVal owner As Object, ByVal name As String) As Object
        Get
            Return owner.GetType.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
        End Get
        Set(ByVal value As Object)
            owner.GetType.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(owner, value)
        End Set
    End Property

    Friend Function Calls(ByVal owner As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Try
            Return owner.GetType.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(owner, args)
        Catch ex As TargetInvocationException
            ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Return Nothing
        End Try
    End Function
End Module
