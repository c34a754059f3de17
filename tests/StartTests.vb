Public Class StartTests

    <Fact>
    Public Sub StartOpensTheWindowAndAppendsTheDateToTempLog()
        WithApp(Nothing,
                Sub(app, dialogs)
                    Assert.True(app.Visible)
                    Dim log As String() = File.ReadAllLines("temp.log")
                    Assert.Single(log)
                    Assert.StartsWith("'", log(0))
                    Assert.InRange(CDate(log(0).Substring(1)), Now.AddMinutes(-1), Now)
                End Sub)
    End Sub

End Class
