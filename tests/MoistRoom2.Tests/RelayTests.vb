''' <summary>Relay commands as the relay box stand-in receives them: ports, control, misting, the 4th outlet, Utilities and exit.</summary>
Public Class RelayTests

    ''' <summary>Channel 1 on the first stand-in port, its sensor at the given reading.</summary>
    Private Function Channel1(ByVal celsius As String, Optional ByVal humidity As String = "62.0") As Settings1
        ' Sensor B on USB2 stays at 20.0 C and 60.0. The mist band 0..100 contains the readings
        ' used here, so the control tests see no mist commands unless a test narrows it.
        Devices("USB1 " & A & " " & celsius & " " & humidity, "USB2 " & B & " 20.0 60.0")
        Dim s = Fresh()
        s.Channel1Active = True : s.Sensor1 = EntryA : s.Ch1Port = Port0
        s.radioMist1 = "controlled" : s.tMistSPlow1 = 0 : s.tMistSPhigh1 = 100
        s.Save()
        Return s
    End Function

    <Fact>
    Public Sub ChannelsAndTheirPortsAreListedAndSaved()
        Devices()
        Fresh()
        Dim f = Open()
        ' Both serial ports are offered. Ticking cbox2 and picking a port saves at once: Reload
        ' reads the stored values, and no Save is called here.
        Assert.Contains(Port0, f.ComboPort2.Items.Cast(Of String))
        Assert.Contains(Port1, f.ComboPort2.Items.Cast(Of String))
        f.cbox2.Checked = True
        f.ComboPort2.SelectedItem = Port1
        Settings1.Default.Reload()
        Assert.True(Settings1.Default.Channel2Active)
        Assert.Equal(Port1, Settings1.Default.Ch2Port)
        Done(f)
    End Sub

    <Fact>
    Public Sub AutoModeCoolsAboveTheOuterLimitAndHeatsBelowTheBand()
        Channel1("25.0")  ' 77 F, above tUpper1 74 + 2
        Dim before = Relay().Count
        Dim f = Open()
        Click(f.Button3)
        ' Exactly one command goes out on port 0. N2 switches cooling on, as the cool indicator
        ' and mode text confirm.
        Assert.Equal({"ttyUSB0 N2"}, RelaySince(before, 1))
        Assert.True(f.pbCoolon1.Visible)
        Assert.Equal("cool mode", f.lMode1.Text)
        Devices("USB1 " & A & " 20.0 62.0")  ' 68 F, below the outer lower limit 72 - 2
        ' before is taken again, so RelaySince returns only the commands from the second start.
        before = Relay().Count
        Click(f.Button3)
        Assert.Equal({"ttyUSB0 N1"}, RelaySince(before, 1))
        Assert.Equal("heat mode", f.lMode1.Text)
        Done(f)
        Channel1("21.0")  ' 69.8 F, below tLower1 72
        before = Relay().Count
        f = Open()
        Click(f.Button3)
        Assert.Equal({"ttyUSB0 N1"}, RelaySince(before, 1))
        Assert.True(f.pbHeaton1.Visible)
        Done(f)
    End Sub

    <Fact>
    Public Sub CycleModeRestatesBothRelaysCoolFirstAndStopEndsRecording()
        Channel1("22.8").ModeSelect1 = "Cycle"  ' 73 F, inside 72..74
        Dim before = Relay().Count
        Dim f = Open()
        Click(f.Button3)
        ' Cycle mode sends two commands with 73 F inside the band, cooling off (F2) before heating
        ' on (N1), and the label shows heating.
        Assert.Equal({"ttyUSB0 F2", "ttyUSB0 N1"}, RelaySince(before, 2))
        Assert.Equal("Cycle Mode: heating", f.lMode1.Text)
        Assert.True(f.Timer1.Enabled)
        ' Button4 stops control: Timer1 and the saved IsRecording flag both turn off, and Button3
        ' is shown again.
        Click(f.Button4)
        Assert.False(f.Timer1.Enabled)
        Assert.False(Settings1.Default.IsRecording)
        Assert.True(f.Button3.Visible)
        Done(f)
    End Sub

    <Fact>
    Public Sub TimedReadingRecordsAndSwitchesAndPollingIsLeftToItsTimer()
        Dim s = Channel1("22.8")
        ' With a one-minute poll enabled, fresh sensor readings come from TimerPoll, and Timer1's
        ' ticks only record and switch.
        s.RecordingInterval = 0 : s.PollTimerEnabled = True : s.PollFrequency_m = 1 : s.Save()
        Dim f = Open()
        Click(f.Button3)
        Assert.True(f.TimerPoll.Enabled)
        ' Timer1 is off, so only the ticks raised below run.
        f.Timer1.Enabled = False
        Dim before = Relay().Count
        Devices("USB1 " & A & " 25.0 62.0")
        ' The timed tick still shows 73.0 (22.8 C) and sends nothing, so it does not read the new
        ' 25.0 C itself.
        Raise(f.Timer1, "OnTick")
        Assert.Equal("73.0", f.lblCurrentTemp1.Text)
        Assert.Empty(RelaySince(before))
        ' The poll tick reads the new value, and 25.0 C shows as 77.
        Raise(f.TimerPoll, "OnTick")
        Assert.Equal("77", f.lblCurrentTemp1.Text)
        ' The next timed tick acts on the polled 77 F, above 74 + 2, and switches cooling on.
        Raise(f.Timer1, "OnTick")
        Assert.Equal({"ttyUSB0 N2"}, RelaySince(before, 1))
        ' The file holds three rows: one written at start and one for each timed tick.
        Assert.Equal(3, IO.File.ReadAllLines(Settings1.Default.File).Length)
        Done(f)
    End Sub

    <Fact>
    Public Sub LinkedChannelTwoKeepsItsBandWithoutAChannelOneReading()
        Devices("USB2 " & B & " 20.0 60.0")  ' 68 F, below channel 2's band 72..74
        With Fresh()
            ' Channel 1 stays off and has no sensor. With ComboRoomEnabled set, channel 2 still
            ' keeps its own band, heats on port 0 and leaves tUpper2 at 74.
            .Channel2Active = True : .Sensor2 = EntryB : .Ch2Port = Port0 : .ComboRoomEnabled = True
            .radioMist2 = "controlled" : .tMistSPlow2 = 0 : .Save()
        End With
        Dim before = Relay().Count
        Dim f = Open()
        Click(f.Button3)
        Assert.Equal({"ttyUSB0 N1"}, RelaySince(before, 1))
        Assert.Equal("74", f.tUpper2.Text)
        Done(f)
    End Sub

    <Fact>
    Public Sub SetPointMistingSwitchesOnceAtEachSetPointAndResendsAFailedOff()
        With Channel1("22.8", "62.0")  ' 60 %RH shown
            ' Setpoints 80..90 against the 60 shown mean the first mist tick turns the mister on
            ' (N3).
            .tMistSPlow1 = 80 : .tMistSPhigh1 = 90 : .Save()
        End With
        Dim before = Relay().Count
        Dim f = Open()
        Click(f.Button3)
        Raise(f.TimerMist, "OnTick")
        ' 97.0 is far above the upper setpoint of 90. After the poll tick reads it, the next mist
        ' tick wants the mister off.
        Devices("USB1 " & A & " 22.8 97.0")
        Raise(f.TimerPoll, "OnTick")
        ' With the port cleared, the off command fails and Error Code 29 is logged. Nothing
        ' reaches the box.
        f.ComboPort1.SelectedItem = ""
        Raise(f.TimerMist, "OnTick")
        Assert.Contains("Error Code 29", Log(f))
        ' With the port restored, the next tick resends the off. The box sees exactly N3 then F3,
        ' and the mist indicator is hidden.
        f.ComboPort1.SelectedItem = Port0
        Raise(f.TimerMist, "OnTick")
        Assert.Equal({"ttyUSB0 N3", "ttyUSB0 F3"}, RelaySince(before, 2))
        Assert.False(f.pbMiston1.Visible)
        Done(f)
    End Sub

    <Fact>
    Public Sub CycleMistingAlternatesAfterItsOnAndOffTicks()
        With Channel1("22.8")
            ' The mister runs on for 2 ticks and off for 3. Five ticks are expected to give on,
            ' off, on.
            .radioMist1 = "cycle" : .tMistOn1 = 2 : .tMistOff1 = 3 : .Save()
        End With
        Dim before = Relay().Count
        Dim f = Open()
        Click(f.Button3)
        For i = 1 To 5
            Raise(f.TimerMist, "OnTick")
        Next
        Assert.Equal({"ttyUSB0 N3", "ttyUSB0 F3", "ttyUSB0 N3"}, RelaySince(before, 3))
        Done(f)
    End Sub

    <Fact>
    Public Sub ContinuousMistingTurnsOnOnceAndInvertedSetPointsSendNothing()
        Channel1("22.8").radioMist1 = "continuous"
        Dim before = Relay().Count
        Dim f = Open()
        Click(f.Button3)
        ' Continuous misting sends a single N3 on the first mist tick.
        Raise(f.TimerMist, "OnTick")
        Assert.Equal({"ttyUSB0 N3"}, RelaySince(before, 1))
        Done(f)
        With Channel1("22.8")
            ' The lower setpoint of 90 is above the upper 80. Starting then sends no relay command
            ' at all and logs the setpoint message instead.
            .tMistSPlow1 = 90 : .tMistSPhigh1 = 80 : .Save()
        End With
        before = Relay().Count
        f = Open()
        Click(f.Button3)
        Assert.Empty(RelaySince(before))
        Assert.Contains("The upper setpoint for [Humidity Mister Channel 1] is below the lower setpoint.", Log(f))
        Done(f)
    End Sub

    <Fact>
    Public Sub FourthOutletFollowsChannelOneOnChannelOnesPort()
        Dim s = Channel1("22.2")  ' 72 F, inside channel 1's band
        s.FourPlugControll = True : s.ComboRoomTolerance = 2 : s.Sensor4 = EntryB : s.Save()  ' channel 4 at 68 F
        Dim before = Relay().Count
        Dim f = Open()
        Click(f.Button3)
        ' The fourth outlet's N4 goes out on port 0, channel 1's port. Channel 4's heat indicator
        ' shows and tUpper4 is expected as 73.0.
        Assert.Equal({"ttyUSB0 N4"}, RelaySince(before, 1))
        Assert.Equal("73.0", f.tUpper4.Text)
        Assert.True(f.pbHeaton4.Visible)
        Done(f)
    End Sub

    <Fact>
    Public Sub ClosingTheWindowSwitchesEveryRelayOff()
        Dim s = Channel1("22.8")
        ' Channel 2 uses port 1, so closing must switch relays off on both ports.
        s.Channel2Active = True : s.Sensor2 = EntryB : s.Ch2Port = Port1 : s.Save()
        Dim f = Open()
        ' Closing the window must save this width, as checked at the end.
        f.Width = 750
        Dim before = Relay().Count
        Done(f)
        ' Port and command, whatever unterminated text the port received before.
        Dim sent = RelaySince(before, 7).Select(Function(l) l.Substring(0, 8) & l.Substring(l.Length - 2)).ToList()
        ' Sorting removes the order in which the two ports were written. Each entry is the first 8
        ' characters, e.g. "ttyUSB0 ", plus the last two, e.g. "F1". Port 0 gets F1 to F4 and port
        ' 1 gets F1 to F3.
        sent.Sort()
        Assert.Equal({"ttyUSB0 F1", "ttyUSB0 F2", "ttyUSB0 F3", "ttyUSB0 F4", "ttyUSB1 F1", "ttyUSB1 F2", "ttyUSB1 F3"}, sent)
        Settings1.Default.Reload()
        Assert.Equal(750, Settings1.Default.FormWidth)
    End Sub

    <Fact>
    Public Sub MissingPortLogsItsErrorAndLeavesTheIndicator()
        Channel1("25.0").Ch1Port = ""
        ' Ch1Port was changed after Channel1 saved, so it is saved again here.
        Settings1.Default.Save()
        Dim f = Open()
        Click(f.Button3)
        ' At 77 F cooling is wanted, but with no port the command fails. Error Code 20 is logged
        ' and the cool indicator stays hidden.
        Assert.Contains("Error Code 20", Log(f))
        Assert.False(f.pbCoolon1.Visible)
        Done(f)
    End Sub

    <Fact>
    Public Sub UtilitiesSendsCommandsAndShowsTheBoxAnswer()
        Devices()
        Fresh()
        Dim f = Open()
        Dim before = Relay().Count
        Dim label As String = Nothing, status As String = Nothing, looped As String = Nothing
        ' The answer runs while the Utilities window is open. Its results are copied into locals
        ' and checked after PerformClick returns.
        Answer(Of Form2)(Sub(u)
                             u.ComboPort.SelectedItem = Port1
                             Click(u.Button5)
                             ' RadioButton1 with Button1 is expected to send heating ON, which the
                             ' box logs as "ttyUSB1 N1".
                             u.RadioButton1.Checked = True
                             Click(u.Button1)
                             status = u.LabelStatus.Text
                             ' Mono raises no DataReceived on Linux: the test does what the event does.
                             WaitFor(Function() u.SerialPort1.BytesToRead > 0)
                             u.updateTextBox()
                             label = u.Label1.Text
                             ' Button3 is expected to get a reply on the same port, which is
                             ' reported as the port working.
                             Click(u.Button3)
                             WaitFor(Function() u.SerialPort1.BytesToRead > 0)
                             Pump(10)
                             u.updateTextBox()
                             looped = u.txtDataReceived.Text
                             Click(u.Button4)
                             Click(u.Button6)
                         End Sub)
        f.UtilitiesToolStripMenuItem.PerformClick()
        Assert.Equal("ON command sent to Heating channel", status)
        Assert.Equal("Message received from controller: Heating channel ON", label)
        Assert.Equal("Communication received from " & Port1 & ". " & vbCrLf & "The port is functioning correctly.", looped)
        Assert.Equal("ttyUSB1 N1", RelaySince(before, 1)(0))
        Done(f)
    End Sub
End Class
