Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test body on one long-lived UI thread, as the program runs on its own, and pumps
''' that thread's messages while a test waits for a worker, a timer or a slide.
''' </summary>
Friend Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartUiThread()
    Friend unhandled As Exception

    ''' <summary>
    ''' Mono answers an exception that an event handler leaves unhandled with Application.Exit,
    ''' which hides every main window; the test that pumped it fails instead. A message that
    ''' arrives for a window a test has already disposed is not the program's fault.
    ''' </summary>
    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                AddHandler Application.ThreadException,
                                    Sub(sender, e) If Not TypeOf e.Exception Is ObjectDisposedException Then unhandled = e.Exception
                                For Each item In work.GetConsumingEnumerable()
                                    item()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Sub Run(body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim
            work.Add(Sub()
                         Try
                             unhandled = Nothing
                             body()
                             failure = unhandled
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Sub PumpUntil(condition As Func(Of Boolean), what As String, Optional seconds As Integer = 30)
        Dim limit = DateTime.Now.AddSeconds(seconds)
        While Not condition() AndAlso DateTime.Now < limit
            Application.DoEvents()
            Thread.Sleep(5)
        End While
        Assert.True(condition(), "timed out waiting for " & what)
    End Sub

    Sub Pump(milliseconds As Integer)
        Dim limit = DateTime.Now.AddMilliseconds(milliseconds)
        While DateTime.Now < limit
            Application.DoEvents()
            Thread.Sleep(5)
        End While
    End Sub

    ''' <summary>Raises a control's event as the mouse does, through its protected On... method.</summary>
    Sub Raise(target As Control, method As String, args As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {args})
    End Sub

    Sub Click(target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Shows a main window as the program does, with an update check that downloads but does not
    ''' report: its prompt is modal. UpdateTests reads the downloaded version itself.
    ''' </summary>
    Function OpenMain() As main
        Dim window As New main()
        window.updatecheck = New QuietWorker()
        window.Show()
        Return window
    End Function

    Private Class QuietWorker
        Inherits ComponentModel.BackgroundWorker

        Protected Overrides Sub OnRunWorkerCompleted(e As ComponentModel.RunWorkerCompletedEventArgs)
        End Sub
    End Class

    ''' <summary>Clicks the window's Connect/Disconnect button and waits for the worker's outcome.</summary>
    Sub ClickConnect(window As main)
        window.cnctbtn.PerformClick()
        PumpUntil(Function() Not window.BackgroundWorker1.IsBusy AndAlso Not window.cnctngicon.Visible, "the connect worker")
    End Sub

    ReadOnly Property Connections As String
        Get
            Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "/SurfOpenly Connections"
        End Get
    End Property

    ''' <summary>Runs body while a host name that with-standins maps to this machine does not resolve.</summary>
    Sub WithoutHost(name As String, body As Action)
        WithFileText("/etc/hosts", IO.File.ReadAllText("/etc/hosts").Replace(" " & name, ""), body)
    End Sub

    ''' <summary>Runs body while this machine answers no ping, so a ping times out instead of throwing.</summary>
    Sub WithoutPingReplies(body As Action)
        WithFileText("/proc/sys/net/ipv4/icmp_echo_ignore_all", "1", body)
    End Sub

    ''' <summary>Runs body while the file at path holds text, then puts back what it held.</summary>
    Private Sub WithFileText(path As String, text As String, body As Action)
        Dim before = IO.File.ReadAllText(path)
        IO.File.WriteAllText(path, text)
        Try
            body()
        Finally
            IO.File.WriteAllText(path, before)
        End Try
    End Sub

    ReadOnly Property Settings As Global.SurfOpenly.My.MySettings
        Get
            Return Global.SurfOpenly.My.MySettings.Default
        End Get
    End Property

    ReadOnly Property Forms As Global.SurfOpenly.My.MyProject.MyForms
        Get
            Return Global.SurfOpenly.My.MyProject.Forms
        End Get
    End Property
End Module
