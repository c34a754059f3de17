Public Class LogTests

    <Fact>
    Public Sub DeviceTrafficReachesTempLog()
        WithApp(Flights.Small(),
                Sub(app, dialogs)
                    app.RadioButton_SETTINGS.Checked = True
                    app.Button_READ_ACC.PerformClick()
                    Dim logged As String() = File.ReadAllLines("temp.log").Skip(1).Select(Function(l) l.TrimEnd(ChrW(0))).ToArray()
                    Assert.Equal(app.TextBox_INPUT.Lines.Where(Function(l) l <> "").Select(Function(l) l.TrimEnd(ChrW(0))), logged)
                End Sub)
    End Sub

End Class
