''' <summary>
''' Drives the main window along a flight's whole path: downloading the device memory into the log,
''' saving it, opening it again and plotting it, with the figures and chart points each step must
''' give. Further cases cover a file cut short by a bad row, formatting the device memory with and
''' without the device answering, typed Y and X limits on the charts, and clearing. Each case runs
''' against a fresh window in its own folder through WithApp. The asserts right after a radio button
''' is set rely on its job having finished by then.
''' </summary>
Public Class FlightTests

    <Fact>
    Public Sub DownloadedFlightIsSavedOpenedAndPlotted()
        Dim flight As String() = Flights.Small()
        WithApp(flight,
                Sub(app, dialogs)
                    app.RadioButton_DOWNLOAD_MEMORY.Checked = True
                    Dim replies As List(Of String) = LogLines(app, "'R:")
                    ' Each record comes back as D;n;record with n counting from 1, so index 0 is
                    ' expected as D;1;… and index 56 as D;57;….
                    Assert.Equal(flight.Select(Function(r, n) "D;" & (n + 1) & ";" & r), replies.Where(Function(r) r.StartsWith("D;")))
                    ' After the last record, the read command gets 255, and the closing command 1
                    ' is echoed as 1.
                    Assert.Equal({"255", "1"}, replies.Skip(replies.Count - 2))
                    Assert.Equal("1", LogLines(app, "'S:").Last())

                    dialogs.FileNames.Enqueue(Path.GetFullPath("flight.txt"))
                    app.RadioButton_SAVE.Checked = True
                    Dim saved As String() = File.ReadAllLines("flight.txt")
                    Assert.Contains("GARVEVEL APP", saved(1))
                    ' Saved row 57 holds record index 56: its first five fields unchanged, then
                    ' sixteen 0/1 fields where the record had its two status fields, with only the
                    ' eighth set here.
                    Assert.Equal("57;" & String.Join(";", flight(56).Split(";"c).Take(5)) & ";0;0;0;0;0;0;0;1;0;0;0;0;0;0;0;0", saved.Single(Function(l) l.StartsWith("57;")))
                    ' Lines starting with an apostrophe are the header; every other line is one
                    ' data row, 135 here.
                    Assert.Equal(135, saved.Where(Function(l) Not l.StartsWith("'")).Count())

                    dialogs.FileNames.Enqueue(Path.GetFullPath("flight.txt"))
                    app.RadioButton_OPEN.Checked = True
                    ' Opening logs each data row again as an 'R: line, so this count matches the
                    ' saved rows.
                    Assert.Equal(135, LogLines(app, "'R:").Count)
                    Assert.False(app.TextBox_Progress.Visible)

                    ' Plotting must open no dialog, so the count seen is taken before the click
                    ' and compared after it.
                    Dim shown As Integer = dialogs.Seen.Count
                    app.Button_PLOT.PerformClick()
                    Assert.Equal(shown, dialogs.Seen.Count)
                    Assert.Equal({"Xsp=4", "Xep=129", "ALmax=150 m", "Tasc=1.25 sec", "Gmax=8 g", "Tgmax=0.1 sec", "ALffo=146 m", "Tffo=1.3 sec"},
                                 {app.Label_Xsp.Text, app.Label_Xep.Text, app.Label_ALmax.Text, app.Label_Tasc.Text, app.Label_Gmax.Text, app.Label_Tgmax.Text, app.Label_ALffo.Text, app.Label_Tffo.Text})
                    Dim altitude = app.Chart_ALT.Series("ALT").Points
                    ' Xsp=4 to Xep=129 gives 129 − 4 + 1 = 126 points. The APOGEE and FIRE1
                    ' indexes count within that window, not file rows.
                    Assert.Equal(126, altitude.Count)
                    Assert.Equal("APOGEE", altitude(50).Label)
                    Assert.Equal("FIRE1", altitude(52).Label)
                End Sub)
    End Sub

    <Fact>
    Public Sub OpenOfAFileWithAShortRecordSaysSoAndKeepsTheRowsReadBeforeIt()
        WithApp(Nothing,
                Sub(app, dialogs)
                    ' The short row follows every full row, so the open fails only at its end.
                    OpenFile(app, dialogs, Flights.Saved(Flights.Small()).Concat({"136;3.400;0.0"}))
                    Assert.StartsWith("CAN NOT OPEN THE FILE.", dialogs.Seen.Last())
                    ' The log stays empty, yet plotting still finds the full flight's 150 m. So
                    ' the rows read before the short one were kept.
                    Assert.Empty(app.TextBox_INPUT.Text)
                    app.Button_PLOT.PerformClick()
                    Assert.Equal("ALmax=150 m", app.Label_ALmax.Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub FormatEmptiesTheDeviceMemory()
        WithApp(Flights.Small(),
                Sub(app, dialogs)
                    app.RadioButton_FORMAT_MEMORY.Checked = True
                    Assert.Equal({"FORMAT MEMORY - ARE YOU SURE", "MEMORY FORMATTED"}, dialogs.Seen)
                    Assert.Equal({"16"}, LogLines(app, "'S:"))
                    app.RadioButton_DOWNLOAD_MEMORY.Checked = True
                    ' The log keeps the format's 16. Download then sends 17 to rewind, 18 for a
                    ' record, and 1 to close; with memory empty, 18 gets 255 in the replies below.
                    Assert.Equal({"16", "17", "18", "1"}, LogLines(app, "'S:"))
                    Assert.Equal({"16", "17", "255", "1"}, LogLines(app, "'R:"))
                End Sub)
    End Sub

    <Fact>
    Public Sub FormatUnpluggedBeforeTheDeviceAnswersEndsWithoutSayingFormatted()
        WithApp(Flights.Small(),
                Sub(app, dialogs)
                    ' With replies held back, the format job gets no answer. 0.2 s after its first
                    ' command the device file is moved away, so only the unplug can end the wait.
                    LoseReplies()
                    Dim deviceFile As String = Environment.GetEnvironmentVariable("VELROTEC_UV_FILE")
                    Later.Once(Function() LogLines(app, "'S:").Count = 1, Sub() File.Move(deviceFile, deviceFile & ".away"), 0.2)
                    ' True means the job ended once the button went brown, without the rescue
                    ' reply EndsByItself sends three seconds later.
                    Assert.True(EndsByItself(app, Sub() app.RadioButton_FORMAT_MEMORY.Checked = True, Function() app.Button_VELROTEC_M.BackColor = Color.Brown))
                    Assert.Equal({"FORMAT MEMORY - ARE YOU SURE"}, dialogs.Seen)
                End Sub)
    End Sub

    <Fact>
    Public Sub ChartsFollowTheTypedYLimits()
        WithApp(Nothing,
                Sub(app, dialogs)
                    Dim areas = {app.Chart_ALT.ChartAreas("ALT"), app.Chart_PRE.ChartAreas("PRE"), app.Chart_ACC.ChartAreas("ACC"), app.Chart_VEL.ChartAreas("VEL"), app.Chart_TMP.ChartAreas("TMP")}
                    app.TextBox_Ymax.Text = "100"
                    app.TextBox_Ymin.Text = "20"
                    app.TextBox_Ymax.Text = "120"
                    ' A minimum above the current maximum of 120 is dropped without a dialog, so
                    ' the limits stay at 20 and 120.
                    app.TextBox_Ymin.Text = "150"
                    Assert.All(areas, Sub(a) Assert.Equal({20.0, 120.0}, {a.AxisY.Minimum, a.AxisY.Maximum}))
                    Assert.Empty(dialogs.Seen)
                    ' Text that is not a number gets exactly one dialog.
                    app.TextBox_Ymin.Text = "-"
                    Assert.Single(dialogs.Seen)
                End Sub)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheLogChartsResultsAndScaling()
        WithApp(Nothing,
                Sub(app, dialogs)
                    OpenFile(app, dialogs, Flights.Saved(Flights.Small()))
                    app.TextBox_Xmax.Text = "129"
                    app.Button_PLOT.PerformClick()
                    app.Button_CLEAR.PerformClick()
                    ' Both boxes are joined, so this passes only if each is empty.
                    Assert.Equal("", app.TextBox_INPUT.Text & app.TextBox_Xmax.Text)
                    Assert.Equal("ALmax=", app.Label_ALmax.Text)
                    Dim charts = {app.Chart_ALT, app.Chart_PRE, app.Chart_ACC, app.Chart_VEL, app.Chart_TMP}
                    Assert.All(charts.SelectMany(Function(c) c.Series), Sub(s) Assert.Empty(s.Points))
                End Sub)
    End Sub

    <Fact>
    Public Sub PlotAgainWithAnXWindowRedrawsEveryChartOverThatWindow()
        WithApp(Nothing,
                Sub(app, dialogs)
                    OpenFile(app, dialogs, Flights.Saved(Flights.Small()))
                    app.Button_PLOT.PerformClick()
                    app.TextBox_Xmin.Text = "10"
                    app.TextBox_Xmax.Text = "100"
                    app.Button_PLOT.PerformClick()
                    Assert.Equal("Xsp=10 Xep=100", app.Label_Xsp.Text & " " & app.Label_Xep.Text)
                    Dim charts = {app.Chart_ALT, app.Chart_PRE, app.Chart_ACC, app.Chart_VEL, app.Chart_TMP}
                    ' Xmin 10 to Xmax 100 gives 100 − 10 + 1 = 91 points in every series of every
                    ' chart.
                    Assert.All(charts.SelectMany(Function(c) c.Series), Sub(s) Assert.Equal(91, s.Points.Count))
                    Dim speeds = Function() {app.Label_Vmde.Text, app.Label_ALvma.Text, app.Label_Tvmax.Text}
                    Dim plottedAgain As String() = speeds()
                    ' Reopening and plotting with the same window must give the same speed
                    ' results, so a plot depends on the file and window, not on the plot before
                    ' it.
                    OpenFile(app, dialogs, Flights.Saved(Flights.Small()))
                    app.Button_PLOT.PerformClick()
                    Assert.Equal(speeds(), plottedAgain)
                End Sub)
    End Sub

End Class
