Public Class FlightTests

    <Fact>
    Public Sub DownloadedFlightIsSavedOpenedAndPlotted()
        Dim flight As String() = Flights.Small()
        WithApp(flight,
                Sub(app, dialogs)
                    app.RadioButton_DOWNLOAD_MEMORY.Checked = True
                    Dim replies As List(Of String) = LogLines(app, "'R:")
                    Assert.Equal(flight.Select(Function(r, n) "D;" & (n + 1) & ";" & r), replies.Where(Function(r) r.StartsWith("D;")))
                    Assert.Equal("255", replies.Last())

                    dialogs.FileNames.Enqueue(Path.GetFullPath("flight.txt"))
                    app.RadioButton_SAVE.Checked = True
                    Dim saved As String() = File.ReadAllLines("flight.txt")
                    Assert.Contains("GARVEVEL APP", saved(1))
                    Assert.Equal("57;" & String.Join(";", flight(56).Split(";"c).Take(5)) & ";0;0;0;0;0;0;0;1;0;0;0;0;0;0;0;0", saved.Single(Function(l) l.StartsWith("57;")))
                    Assert.Equal(135, saved.Where(Function(l) Not l.StartsWith("'")).Count())

                    dialogs.FileNames.Enqueue(Path.GetFullPath("flight.txt"))
                    app.RadioButton_OPEN.Checked = True
                    Assert.Equal(135, LogLines(app, "'R:").Count)
                    Assert.False(app.TextBox_Progress.Visible)

                    Dim shown As Integer = dialogs.Seen.Count
                    app.Button_PLOT.PerformClick()
                    Assert.Equal(shown, dialogs.Seen.Count)
                    Assert.Equal({"Xsp=4", "Xep=129", "ALmax=150 m", "Tasc=1.25 sec", "Gmax=8 g", "Tgmax=0.1 sec", "ALffo=146 m", "Tffo=1.3 sec"},
                                 {app.Label_Xsp.Text, app.Label_Xep.Text, app.Label_ALmax.Text, app.Label_Tasc.Text, app.Label_Gmax.Text, app.Label_Tgmax.Text, app.Label_ALffo.Text, app.Label_Tffo.Text})
                    Dim altitude = app.Chart_ALT.Series("ALT").Points
                    Assert.Equal(126, altitude.Count)
                    Assert.Equal("APOGEE", altitude(50).Label)
                    Assert.Equal("FIRE1", altitude(52).Label)
                End Sub)
    End Sub

End Class
