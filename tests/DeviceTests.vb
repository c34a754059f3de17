''' <summary>
''' Checks through the main window that the USB status button follows the device file: it turns
''' brown with NOT CONNECTED when the file is moved away and green again when the file returns. With
''' no device, the read, real-time run and format jobs each show USB NOT CONNECTED and log nothing.
''' </summary>
Public Class DeviceTests

    <Fact>
    Public Sub StatusButtonFollowsTheDeviceBeingPluggedAndUnplugged()
        WithApp(Flights.Small(),
                Sub(app, dialogs)
                    Assert.Equal("VELROTEC UV USB CONNECTED", app.Button_VELROTEC_M.Text)
                    Dim deviceFile As String = Environment.GetEnvironmentVariable("VELROTEC_UV_FILE")
                    ' The USB interface looks for the file about once a second, so the move shows
                    ' up only after a Pump.
                    File.Move(deviceFile, deviceFile & ".away")
                    Assert.True(Pump(Function() app.Button_VELROTEC_M.BackColor = Color.Brown))
                    Assert.Equal("VELROTEC UV USB NOT CONNECTED", app.Button_VELROTEC_M.Text)
                    File.Move(deviceFile & ".away", deviceFile)
                    Assert.True(Pump(Function() app.Button_VELROTEC_M.BackColor = Color.Green))
                End Sub)
    End Sub

    <Fact>
    Public Sub DeviceJobWithoutTheDeviceShowsUsbNotConnectedAndSendsNothing()
        WithApp(Nothing,
                Sub(app, dialogs)
                    app.RadioButton_SETTINGS.Checked = True
                    app.Button_READ_ACC.PerformClick()
                    app.RadioButton_REAL_TIME.Checked = True
                    app.Button_RUN.PerformClick()
                    app.RadioButton_FORMAT_MEMORY.Checked = True
                    ' Exactly three dialogs means the format job asks no ARE YOU SURE question
                    ' when there is no device.
                    Assert.Equal({"USB NOT CONNECTED", "USB NOT CONNECTED", "USB NOT CONNECTED"}, dialogs.Seen)
                    Assert.Empty(app.TextBox_INPUT.Text)
                End Sub)
    End Sub

End Class
