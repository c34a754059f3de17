Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the main window as a user would: every form is made, shown and closed on one thread,
''' in a fresh working folder, with the device stand-in's file set to the flight given (or absent).
''' Dialogs are answered from a timer, as they run their own modal loops.
''' </summary>
Friend Module Driver

    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each item As Action In work.GetConsumingEnumerable()
                                    item()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>Runs body against a started GARVEVEL_APP; the flight's lines are the device's
    ''' file (Nothing: no device). The working folder is new, with tempLog as its temp.log if given.</summary>
    Public Sub WithApp(ByVal flight As String(), ByVal body As Action(Of GARVEVEL_APP, Dialogs), Optional ByVal tempLog As String = Nothing)
        Dim folder As String = Path.Combine(Path.GetTempPath(), "garvevel-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Directory.SetCurrentDirectory(folder)
        If tempLog IsNot Nothing Then File.WriteAllText("temp.log", tempLog)
        Dim deviceFile As String = Path.Combine(folder, "device.txt")
        If flight IsNot Nothing Then File.WriteAllLines(deviceFile, flight)
        Environment.SetEnvironmentVariable("VELROTEC_UV_FILE", deviceFile)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using finished As New ManualResetEventSlim
            work.Add(Sub()
                         ' What the last test left (its dialogs) is finalized here, while this thread
                         ' waits: libgdiplus frees fonts unsafely beside this thread's font work (Mono
                         ' aborts). The last window itself is still held by the USB interface.
                         GC.Collect()
                         GC.WaitForPendingFinalizers()
                         Dim app As New GARVEVEL_APP
                         Dim answers As New Dialogs
                         Try
                             app.Show()
                             ' Load has connected this window to the USB interface, which held the
                             ' last one until now: that one's fonts are finalized here too.
                             GC.Collect()
                             GC.WaitForPendingFinalizers()
                             If flight IsNot Nothing Then
                                 Assert.True(Pump(Function() app.Button_VELROTEC_M.BackColor = Color.Green), "device not connected")
                             Else
                                 Pump(Function() False, 1.5)
                             End If
                             body(app, answers)
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             answers.Dispose()
                             app.Close()
                             app.Dispose()
                             Application.DoEvents()
                             finished.Set()
                         End Try
                     End Sub)
            finished.Wait()
        End Using
        failure?.Throw()
    End Sub

    ''' <summary>Lets the form run until the condition holds; False when it did not in time.</summary>
    Public Function Pump(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If condition() Then Return True
            Thread.Sleep(5)
        Loop While DateTime.Now < deadline
        Return condition()
    End Function

    ''' <summary>Opens the lines as a flight file, through OPEN FILE and its dialogs.</summary>
    Public Sub OpenFile(ByVal app As GARVEVEL_APP, ByVal dialogs As Dialogs, ByVal lines As IEnumerable(Of String))
        File.WriteAllLines("opened.txt", lines)
        dialogs.FileNames.Enqueue(Path.GetFullPath("opened.txt"))
        app.RadioButton_OPEN.Checked = True
    End Sub

    ''' <summary>From now on the device's replies stay in the USB interface and do not reach the
    ''' form, as when they are lost.</summary>
    Public Sub LoseReplies()
        hidSetReadNotify(hidGetHandle(&H1781, &H7EE), False)
    End Sub

    ''' <summary>Runs the job, which returns only once its wait for a reply has ended: True when it
    ''' did so by itself; False when it still waited the given seconds after the condition first
    ''' held, and a reply (with the device plugged in again) had to end the wait.</summary>
    Public Function EndsByItself(ByVal app As GARVEVEL_APP, ByVal job As Action, ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 3) As Boolean
        Dim ended As Boolean, rescued As Boolean
        Later.Once(condition, Sub()
                                  If ended Then Return
                                  rescued = True
                                  Dim deviceFile As String = Environment.GetEnvironmentVariable("VELROTEC_UV_FILE")
                                  If File.Exists(deviceFile & ".away") Then File.Move(deviceFile & ".away", deviceFile)
                                  Pump(Function() hidGetHandle(&H1781, &H7EE) <> 0)
                                  hidSetReadNotify(hidGetHandle(&H1781, &H7EE), True)
                                  Dim report(64) As Byte
                                  report(1) = 1
                                  hidWriteEx(&H1781, &H7EE, report(0))
                              End Sub, seconds)
        job()
        ended = True
        Return Not rescued
    End Function

    ''' <summary>The log box's lines that start with the prefix ('S: or 'R:), without it and
    ''' without the NUL padding of a report.</summary>
    Public Function LogLines(ByVal app As GARVEVEL_APP, ByVal prefix As String) As List(Of String)
        Return app.TextBox_INPUT.Lines.Where(Function(l) l.StartsWith(prefix)).
            Select(Function(l) l.Substring(prefix.Length).Trim().TrimEnd(ChrW(0))).ToList()
    End Function

End Module

''' <summary>
''' Answers the dialogs that open while a test runs: a message box with the next reply queued
''' (else OK or Yes), a file dialog with the next file name queued, Form_MSG with OK. What each
''' said is kept in Seen.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Seen As New List(Of String)
    Public ReadOnly Replies As New Queue(Of String)
    Public ReadOnly FileNames As New Queue(Of String)
    Private WithEvents ticker As New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not dialog.Visible Then Continue For
            Dim kind As String = dialog.GetType().Name
            If kind = "MessageBoxForm" Then
                Seen.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)))
                Dim reply As String = If(Replies.Count > 0, Replies.Dequeue(), Nothing)
                Click(dialog, If(reply Is Nothing, {"OK", "Yes"}, {reply}))
            ElseIf kind = "DialogForm" AndAlso FileNames.Count > 0 Then
                Dim name As ComboBox = Descendants(dialog).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox))
                name.Text = FileNames.Dequeue()
                Seen.Add(dialog.Text)
                Click(dialog, {"Open", "Save"})
            ElseIf TypeOf dialog Is Form_MSG Then
                Seen.Add(CType(dialog, Form_MSG).Label_MSG.Text)
                Click(dialog, {"OK"})
            End If
        Next
    End Sub

    Private Shared Sub Click(ByVal dialog As Form, ByVal texts As String())
        Descendants(dialog).OfType(Of Button)().First(Function(b) texts.Contains(b.Text.Replace("&", ""))).PerformClick()
    End Sub

    Private Shared Function Descendants(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub

End Class

''' <summary>Runs the action once, the given seconds after the condition first holds, on the
''' form's thread while the form runs its own loops (polling, waiting for replies).</summary>
Friend Class Later
    Public Shared Sub Once(ByVal condition As Func(Of Boolean), ByVal action As Action, Optional ByVal seconds As Double = 0)
        Dim due As DateTime = DateTime.MaxValue
        Dim ticker As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler ticker.Tick, Sub()
                                    If due = DateTime.MaxValue AndAlso condition() Then due = DateTime.Now.AddSeconds(seconds)
                                    If DateTime.Now < due Then Return
                                    ticker.Dispose()
                                    action()
                                End Sub
        ticker.Start()
    End Sub
End Class
