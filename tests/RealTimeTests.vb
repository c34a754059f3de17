''' <summary>
''' Runs real-time mode against the recorded flight and checks what a run sends, what it shows and
''' how it ends. A second RUN click ends the run, even when it is waiting for a reply that never
''' comes, and puts the button text back to RUN. Leaving the mode resets the live readouts and
''' disables RUN.
''' </summary>
Public Class RealTimeTests

    <Fact>
    Public Sub RunShowsTheDevicesReadingsUntilStopped()
        WithApp(Flights.Small(),
                Sub(app, dialogs)
                    app.RadioButton_REAL_TIME.Checked = True
                    app.CheckBox_ACC_LIVE.Checked = True
                    app.CheckBox_ALT_LIVE.Checked = True
                    ' The second RUN click is tied to the fifth logged reply, so the run below
                    ' stops after five exchanges.
                    Later.Once(Function() LogLines(app, "'R:").Count = 5, Sub() app.Button_RUN.PerformClick())
                    app.Button_RUN.PerformClick()

                    ' One 133 goes out first, then 130 and 132 alternate. Replies 1 and 3 are
                    ' therefore accelerations and replies 2 and 4 altitudes, while reply 0 is the
                    ' Pb value appended to the altitude caption.
                    Assert.Equal({"133", "130", "132", "130", "132"}, LogLines(app, "'S:"))
                    Dim replies As List(Of String) = LogLines(app, "'R:")
                    Assert.Equal("ALTITUDE (m) Pb=" & Double.Parse(replies(0)).ToString(), app.CheckBox_ALT_LIVE.Text)
                    Dim acc As String() = {replies(1), replies(3)}, alt As String() = {replies(2), replies(4)}
                    For Each reading In {New With {.Values = acc, .Min = app.Label_ACC_MIN, .Cur = app.Label_ACC_CUR, .Max = app.Label_ACC_MAX, .Chart = app.Chart_ACC, .Name = "ACC", .Box = app.TextBox_LIVE_ACC},
                                         New With {.Values = alt, .Min = app.Label_ALT_MIN, .Cur = app.Label_ALT_CUR, .Max = app.Label_ALT_MAX, .Chart = app.Chart_ALT, .Name = "ALT", .Box = app.TextBox_LIVE_ALT}}
                        Dim numbers As Double() = reading.Values.Select(Function(v) Double.Parse(v)).ToArray()
                        ' IndexOf and LastIndexOf mean that, on a tie, Min must keep the first
                        ' text seen and Max the latest. Cur and the live box hold the newer of the
                        ' two readings.
                        Assert.Equal("Min=" & reading.Values(Array.IndexOf(numbers, numbers.Min())), reading.Min.Text.TrimEnd(ChrW(0)))
                        Assert.Equal("Max=" & reading.Values(Array.LastIndexOf(numbers, numbers.Max())), reading.Max.Text.TrimEnd(ChrW(0)))
                        Assert.Equal("Cur=" & reading.Values(1), reading.Cur.Text.TrimEnd(ChrW(0)))
                        Assert.Equal(reading.Values(1), reading.Box.Text.TrimEnd(ChrW(0)))
                        Assert.Equal(numbers, reading.Chart.Series(reading.Name).Points.Select(Function(p) p.YValues(0)))
                    Next
                    Assert.Equal("RUN", app.Button_RUN.Text)

                    app.RadioButton1.Checked = True
                    Assert.Equal("000.00", app.TextBox_LIVE_ALT.Text)
                    Assert.Equal("ALTITUDE (m)", app.CheckBox_ALT_LIVE.Text)
                    Assert.False(app.Button_RUN.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsARunThatWaitsForALostReply()
        WithApp(Flights.Small(),
                Sub(app, dialogs)
                    app.RadioButton_REAL_TIME.Checked = True
                    app.CheckBox_ALT_LIVE.Checked = True
                    Dim sent = Function() LogLines(app, "'S:").Count
                    ' LoseReplies takes effect at the second request, so the third is answered
                    ' only by the RUN click tied to it. EndsByItself must report that the run
                    ' ended, and only one altitude point may be plotted.
                    Later.Once(Function() sent() = 2, AddressOf LoseReplies, 0.2)
                    Later.Once(Function() sent() = 3, Sub() app.Button_RUN.PerformClick(), 0.2)
                    Assert.True(EndsByItself(app, Sub() app.Button_RUN.PerformClick(), Function() sent() = 3))
                    Assert.Equal("RUN", app.Button_RUN.Text)
                    Assert.Single(app.Chart_ALT.Series("ALT").Points)
                End Sub)
    End Sub

End Class
