Public Class LogTests

    <Fact>
    Public Sub DeviceTrafficReachesTempLog()
        WithApp(Flights.Small(),
                Sub(app, dialogs)
                    app.RadioButton_SETTINGS.Checked = True
                    app.Button_READ_ACC.PerformClick()
                    ' The first log line is the date written at start, so it is skipped. Trailing
                    ' NULs are trimmed on both sides before the two are compared.
                    Dim logged As String() = File.ReadAllLines("temp.log").Skip(1).Select(Function(l) l.TrimEnd(ChrW(0))).ToArray()
                    Assert.Equal(app.TextBox_INPUT.Lines.Where(Function(l) l <> "").Select(Function(l) l.TrimEnd(ChrW(0))), logged)
                End Sub)
    End Sub

    <Fact>
    Public Sub ScreenshotSavesAJpegOfTheWindowInTheWorkingFolder()
        WithApp(Nothing,
                Sub(app, dialogs)
                    app.Location = Point.Empty
                    app.Button_Image.PerformClick()
                    Dim shot As String = Directory.GetFiles(".", "VELROTEC_UV_*.jpg").Single()
                    Using image As Image = Image.FromFile(shot)
                        Assert.Equal(app.Size, image.Size)
                        Assert.Equal(Imaging.ImageFormat.Jpeg, image.RawFormat)
                    End Using
                End Sub)
    End Sub

End Class
