Public Class SettingsTests

    <Fact>
    Public Sub SettingsModeEnablesTheControlsAndTheFireModeChoosesTheValueBox()
        WithApp(Flights.Small(),
                Sub(app, dialogs)
                    ' Settings controls start disabled. Entering the mode enables them and shows 0
                    ' in the calibration box, and leaving it below disables them and empties the
                    ' box again.
                    Assert.False(app.Button_READ_SETTINGS.Enabled)
                    app.RadioButton_SETTINGS.Checked = True
                    Assert.True(app.Button_APLLY_SETTINGS.Enabled And app.ComboBox_OUT4.Enabled And app.CheckBox_ACC_CAL_270.Enabled)
                    Assert.Equal("0", app.TextBox_ACC_CAL_180.Text)
                    For Each mode As Integer In {0, 1, 2, 3, 4, 5, 6}
                        app.ComboBox_OUT3.SelectedIndex = mode
                        ' Only fire modes 1, 2, 4 and 5 take a value, so the value box is enabled
                        ' for those indexes and disabled for 0, 3 and 6.
                        Assert.Equal({1, 2, 4, 5}.Contains(mode), app.TextBox_OUT3.Enabled)
                    Next
                    app.RadioButton1.Checked = True
                    Assert.False(app.Button_READ_ACC.Enabled Or app.ComboBox_OUT1.Enabled Or app.TextBox_ACC_CAL_90.Enabled)
                    Assert.Equal("", app.TextBox_ACC_CAL_90.Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub SettingsAppliedAreReadBack()
        WithApp(Flights.Small(),
                Sub(app, dialogs)
                    app.RadioButton_SETTINGS.Checked = True
                    ' Modes 2 and 4 need a value and get one. Modes 0 and 6 take none, so their
                    ' boxes stay empty and are not checked after the read.
                    Dim modes As Integer() = {2, 0, 4, 6}, onTimes As Integer() = {3, 0, 5, 12}, values As String() = {"300", "", "1500", ""}
                    Dim combos As ComboBox() = {app.ComboBox_OUT1, app.ComboBox_OUT2, app.ComboBox_OUT3, app.ComboBox_OUT4}
                    Dim onTimeCombos As ComboBox() = {app.ComboBox_ONTIME_OUT1, app.ComboBox_ONTIME_OUT2, app.ComboBox_ONTIME_OUT3, app.ComboBox_ONTIME_OUT4}
                    Dim boxes As TextBox() = {app.TextBox_OUT1, app.TextBox_OUT2, app.TextBox_OUT3, app.TextBox_OUT4}
                    For n As Integer = 0 To 3
                        combos(n).SelectedIndex = modes(n)
                        onTimeCombos(n).SelectedIndex = onTimes(n)
                        boxes(n).Text = values(n)
                    Next
                    app.Button_APLLY_SETTINGS.PerformClick()
                    Assert.Empty(dialogs.Seen)
                    For n As Integer = 0 To 3
                        ' Every choice is overwritten with index 1 and text 7, so the read has to
                        ' restore the applied values rather than leave these in place.
                        combos(n).SelectedIndex = 1
                        onTimeCombos(n).SelectedIndex = 1
                        boxes(n).Text = "7"
                    Next
                    Dim requests As Control() = {app.Button_READ_SETTINGS, app.Button_APLLY_SETTINGS, app.Button_READ_ACC, app.CheckBox_ACC_CAL_0}
                    Dim enabledWhileReading As Boolean
                    ' The flag sticks at True if any request control is enabled at any moment the
                    ' input box changes during the read.
                    AddHandler app.TextBox_INPUT.TextChanged, Sub() enabledWhileReading = enabledWhileReading Or requests.Any(Function(c) c.Enabled)
                    app.Button_READ_SETTINGS.PerformClick()
                    Assert.False(enabledWhileReading)
                    Assert.True(requests.All(Function(c) c.Enabled))
                    For n As Integer = 0 To 3
                        Assert.Equal(modes(n), combos(n).SelectedIndex)
                        Assert.Equal(onTimes(n), onTimeCombos(n).SelectedIndex)
                        If values(n) <> "" Then Assert.Equal(values(n), boxes(n).Text)
                    Next
                End Sub)
    End Sub

    <Fact>
    Public Sub ApplySettingsChecksTheChoicesBeforeSending()
        WithApp(Flights.Small(),
                Sub(app, dialogs)
                    app.RadioButton_SETTINGS.Checked = True
                    ' With nothing chosen, the first missing choice is reported and no request is
                    ' logged.
                    app.Button_APLLY_SETTINGS.PerformClick()
                    Assert.Equal({"SELECT OUTPUT1 FIRE MODE"}, dialogs.Seen)
                    Assert.Empty(LogLines(app, "'S:"))
                    app.ComboBox_OUT1.SelectedIndex = 1
                    app.Button_APLLY_SETTINGS.PerformClick()
                    Assert.Equal("SELECT OUTPUT1 ON TIME", dialogs.Seen.Last())
                    Assert.Empty(LogLines(app, "'S:"))
                    ' A value box with letters, or one left empty, stops the pass before anything is sent.
                    app.ComboBox_ONTIME_OUT1.SelectedIndex = 1
                    ' Outputs 2 and 3, in mode 0, pass without an on time, so the checks reach
                    ' output 4. Its mode 2 needs the value its empty box lacks.
                    app.ComboBox_OUT2.SelectedIndex = 0
                    app.ComboBox_OUT3.SelectedIndex = 0
                    app.ComboBox_OUT4.SelectedIndex = 2
                    app.ComboBox_ONTIME_OUT4.SelectedIndex = 1
                    app.TextBox_OUT1.Text = "abc"
                    app.Button_APLLY_SETTINGS.PerformClick()
                    Assert.Equal("ENTER OUTPUT1 FIRE MODE VALUE", dialogs.Seen.Last())
                    app.TextBox_OUT1.Text = "300"
                    app.Button_APLLY_SETTINGS.PerformClick()
                    Assert.Equal("ENTER OUTPUT4 FIRE MODE VALUE", dialogs.Seen.Last())
                    Assert.Empty(LogLines(app, "'S:"))
                End Sub)
    End Sub

    <Fact>
    Public Sub CalibrationAppliedIsReadBack()
        WithApp(Flights.Small(),
                Sub(app, dialogs)
                    app.RadioButton_SETTINGS.Checked = True
                    Dim boxes As TextBox() = {app.TextBox_ACC_CAL_0, app.TextBox_ACC_CAL_90, app.TextBox_ACC_CAL_180, app.TextBox_ACC_CAL_270}
                    Dim values As String() = {"300", "65535", "0", "1234"}
                    For n As Integer = 0 To 3
                        boxes(n).Text = values(n)
                    Next
                    app.Button_APPLY_ACC.PerformClick()
                    ' Each value goes out as two bytes, each after its own request value. 300 =
                    ' 1*256 + 44 sends 60, 44, then 61, 1, and 65535 sends 255 twice. Only the
                    ' first two boxes' eight values are checked.
                    Assert.Equal({"60", "44", "61", "1", "62", "255", "63", "255"}, LogLines(app, "'S:").Take(8))
                    For Each box As TextBox In boxes
                        box.Text = "9"
                    Next
                    Dim enabledWhileReading As Boolean
                    AddHandler app.TextBox_INPUT.TextChanged, Sub() enabledWhileReading = enabledWhileReading Or app.Button_READ_ACC.Enabled
                    app.Button_READ_ACC.PerformClick()
                    Assert.False(enabledWhileReading)
                    ' The read must replace the 9s with the applied values, with READ disabled
                    ' while the replies come in.
                    Assert.Equal(values, boxes.Select(Function(b) b.Text.TrimEnd(ChrW(0))))
                    ' Letters in a box stop the apply before anything is sent.
                    Dim sent As Integer = LogLines(app, "'S:").Count
                    app.TextBox_ACC_CAL_90.Text = "abc"
                    app.Button_APPLY_ACC.PerformClick()
                    Assert.Equal(sent, LogLines(app, "'S:").Count)
                    ' Seen holds only this message, so the valid apply and the read above raised
                    ' no dialog.
                    Assert.Equal({"ENTER ACCELEROMETER CALIBRATION VALUES"}, dialogs.Seen)
                End Sub)
    End Sub

    <Fact>
    Public Sub CheckingACalibrationBoxPollsTheDeviceAndStopsTheOtherBox()
        WithApp(Flights.Small(),
                Sub(app, dialogs)
                    app.RadioButton_SETTINGS.Checked = True
                    ' The boxes are clicked through CheckState: Mono raises CheckStateChanged for a
                    ' click and for CheckState, not for Checked. Checking a box polls until it is
                    ' unchecked, so the later steps run from timers, in the pause after a reply.
                    Dim replies = Function() LogLines(app, "'R:").Count
                    Dim calibrationButtonsWhilePolling As Boolean = True
                    Later.Once(Function() replies() = 2, Sub()
                                                             ' This is sampled while box 0 is polling, and both
                                                             ' calibration buttons must be disabled at that
                                                             ' moment.
                                                             calibrationButtonsWhilePolling = app.Button_READ_ACC.Enabled Or app.Button_APPLY_ACC.Enabled
                                                             ' Checking box 90 stops box 0. Box 0 has sent 120
                                                             ' twice, and box 90 then sends 121 twice before it
                                                             ' is unchecked.
                                                             app.CheckBox_ACC_CAL_90.CheckState = CheckState.Checked
                                                         End Sub, 0.2)
                    Later.Once(Function() replies() = 4, Sub() app.CheckBox_ACC_CAL_90.CheckState = CheckState.Unchecked, 0.2)
                    ' The assertions straight after this call expect all four requests, so the
                    ' call returns only once polling has ended.
                    app.CheckBox_ACC_CAL_0.CheckState = CheckState.Checked
                    Dim sent As List(Of String) = LogLines(app, "'S:")
                    Assert.Equal({"120", "120", "121", "121"}, sent)
                    Assert.False(app.CheckBox_ACC_CAL_0.Checked Or app.CheckBox_ACC_CAL_90.Checked)
                    Assert.Equal(LogLines(app, "'R:").Last(), app.TextBox_ACC_CAL_90.Text.TrimEnd(ChrW(0)))
                    Assert.False(calibrationButtonsWhilePolling)
                    ' Once polling is over, both read buttons are enabled again.
                    Assert.True(app.Button_READ_SETTINGS.Enabled And app.Button_READ_ACC.Enabled)
                End Sub)
    End Sub

    <Fact>
    Public Sub UncheckingACalibrationBoxEndsItsWaitForALostReply()
        WithApp(Flights.Small(),
                Sub(app, dialogs)
                    app.RadioButton_SETTINGS.Checked = True
                    Dim sent = Function() LogLines(app, "'S:").Count
                    ' Replies are lost from the first request on, so the second gets no answer.
                    ' Only unchecking the box, scheduled on that second request, can end the wait.
                    Later.Once(Function() sent() = 1, AddressOf LoseReplies, 0.2)
                    Later.Once(Function() sent() = 2, Sub() app.CheckBox_ACC_CAL_0.CheckState = CheckState.Unchecked, 0.2)
                    Assert.True(EndsByItself(app, Sub() app.CheckBox_ACC_CAL_0.CheckState = CheckState.Checked, Function() sent() = 2))
                    ' The one reply that did arrive stays in box 0.
                    Assert.Equal(LogLines(app, "'R:").Single(), app.TextBox_ACC_CAL_0.Text.TrimEnd(ChrW(0)))
                End Sub)
    End Sub

    <Fact>
    Public Sub CalibrationBoxWithoutTheDeviceStaysUnchecked()
        WithApp(Nothing,
                Sub(app, dialogs)
                    app.RadioButton_SETTINGS.Checked = True
                    For Each box As CheckBox In {app.CheckBox_ACC_CAL_0, app.CheckBox_ACC_CAL_270}
                        ' Without the device, checking a box shows the USB message and the box
                        ' ends up unchecked.
                        box.CheckState = CheckState.Checked
                        Assert.False(box.Checked)
                    Next
                    Assert.Equal({"USB NOT CONNECTED", "USB NOT CONNECTED"}, dialogs.Seen)
                End Sub)
    End Sub

End Class
