Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one UI thread, as the program runs its forms, pumps its events and closes
''' the dialogs that a job shows.
''' </summary>
Public Module Ui
    Private ReadOnly Jobs As New BlockingCollection(Of Action)
    Private UiThread As Thread

    Public Sub RunOnUi(ByVal job As Action)
        SyncLock Jobs
            If UiThread Is Nothing Then
                UiThread = New Thread(Sub()
                                          For Each j In Jobs.GetConsumingEnumerable()
                                              j()
                                          Next
                                      End Sub)
                UiThread.IsBackground = True
                UiThread.Start()
            End If
        End SyncLock
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            Jobs.Add(Sub()
                         Try
                             job()
                         Catch ex As Exception
                             failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ' Processes events for ms milliseconds or until done says so
    Public Sub Pump(ByVal ms As Integer, Optional ByVal done As Func(Of Boolean) = Nothing)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do While Now < until AndAlso (done Is Nothing OrElse Not done())
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ' Runs action and closes every modal dialog it shows; gives "caption: message" of each
    Public Function Dialogs(ByVal action As Action) As List(Of String)
        Dim seen As New List(Of String)
        Using t As New Windows.Forms.Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If Not f.Modal Then Continue For
                                       Dim text As Object = If(TypeOf f Is frmMessage3, CType(f, frmMessage3).lbMess.Text,
                                           f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f))
                                       seen.Add(f.Text & ": " & CStr(text))
                                       f.Close()
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return seen
    End Function
End Module

''' <summary>
''' A socat pseudo-terminal linked as ./name in the working directory, joined to the other
''' address; what the far end writes on standard error is kept in Log.
''' </summary>
Public Class Socat
    Implements IDisposable
    Public ReadOnly Log As New ConcurrentQueue(Of String)
    Private ReadOnly Proc As Process

    Public Sub New(ByVal name As String, ByVal other As String)
        IO.File.Delete(name)
        Dim info As New ProcessStartInfo("socat", "PTY,link=" & name & ",raw,echo=0 " & other) With {
            .UseShellExecute = False, .RedirectStandardError = True}
        Proc = Process.Start(info)
        AddHandler Proc.ErrorDataReceived, Sub(s, e) If e.Data IsNot Nothing Then Log.Enqueue(e.Data)
        Proc.BeginErrorReadLine()
        Dim until As Date = Now.AddSeconds(10)
        Do Until IO.File.Exists(name) OrElse Now > until
            Thread.Sleep(20)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Proc.Kill()
        Proc.WaitForExit()
    End Sub
End Class
