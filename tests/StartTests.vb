''' <summary>
''' Checks what starting the app does: the window is shown, a quote-marked date line is appended to
''' temp.log, a large log prompts about clearing, and a named mutex is held while the window is
''' open.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartOpensTheWindowAndAppendsTheDateToTempLog()
        WithApp(Nothing,
                Sub(app, dialogs)
                    Assert.True(app.Visible)
                    Dim log As String() = File.ReadAllLines("temp.log")
                    Assert.Single(log)
                    Assert.StartsWith("'", log(0))
                    ' The date must parse and fall within the last minute.
                    Assert.InRange(CDate(log(0).Substring(1)), Now.AddMinutes(-1), Now)
                End Sub)
    End Sub

    <Fact>
    Public Sub StartOffersToClearATempLogOverTwoMegabytes()
        WithApp(Nothing,
                Sub(app, dialogs)
                    ' temp.log holds 3 MB of x beforehand, and the prompt gives its size as 3MB.
                    Assert.Equal({"LOG FILE IS 3MB, CLEAR LOG FILE?"}, dialogs.Seen)
                    Assert.Single(File.ReadAllLines("temp.log"))
                End Sub, New String("x"c, 3 * 1024 * 1024))
    End Sub

    <Fact>
    Public Sub TheOpenWindowHoldsTheSingleInstanceMutex()
        Dim mutexFree = Function() As Boolean
                            Dim free As Boolean
                            ' The probe runs on a fresh thread because a Mutex is owned per
                            ' thread, and WaitOne succeeds again on a thread that already owns it.
                            ' WaitOne(0) returns at once, and any mutex it gets is released.
                            Dim other As New Threading.Thread(Sub()
                                                                  Using m As New Threading.Mutex(False, "MyApplicationName")
                                                                      free = m.WaitOne(0)
                                                                      If free Then m.ReleaseMutex()
                                                                  End Using
                                                              End Sub)
                            other.Start()
                            other.Join()
                            Return free
                        End Function
        WithApp(Nothing, Sub(app, dialogs) Assert.False(mutexFree()))
    End Sub

End Class
