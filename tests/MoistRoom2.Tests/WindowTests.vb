Imports System.IO

''' <summary>The main window: start, sensors, limits, files, backup sensors, the message log, Utilities, help and About.</summary>
Public Class WindowTests

    <Fact>
    Public Sub StartRestoresSavedStateAndListsEachSensorOnce()
        ' Sensor A appears on both adapters but is listed once, and C is expected not to be
        ' listed.
        Devices("USB1 " & A & " 21.5 62.0", "USB1 " & C & " 20.0 50.0", "USB2 " & A & " 21.5 62.0", "USB2 " & B & " 20.0 60.0")
        With Fresh()
            .Channel1Active = True : .Sensor1 = EntryA : .tLower1 = 65 : .radioMist1 = "continuous"
            .Ch1BUSensorAssigned = True : .Ch1BUSensor = EntryB : .FormWidth = 800 : .Save()
        End With
        Dim f = Open()
        Assert.Equal(New Object() {EntryA, EntryB}, f.ListSensors.Items.Cast(Of Object).ToArray())
        Assert.True(f.cbox1.Checked)
        Assert.Equal("65", f.tLower1.Text)
        Assert.True(f.rbMistCont1.Checked)
        Assert.Equal(EntryB, f.labCh1SensorBU.Text)
        ' 21.5 C is 70.7 F.
        Assert.Equal("70.7", f.lblCurrentTemp1.Text)
        Assert.Equal(800, f.Width)
        ' The port list starts with an empty entry.
        Assert.Equal("", f.ComboPort1.Items(0))
        ' Not recording, so Button4 (stop) is hidden, and loading has shown no message box.
        Assert.False(f.Button4.Visible)
        Assert.Equal(0, MessageBoxes)
        Done(f)
    End Sub

    <Fact>
    Public Sub StartResumesRecordingThatWasOn()
        Devices("USB1 " & A & " 21.5 62.0")
        With Fresh()
            .Channel1Active = True : .Sensor1 = EntryA : .IsRecording = True : .Save()
        End With
        Dim f = Open()
        Assert.True(f.Button4.Visible)
        ' Resuming a recording that was on writes one row at once.
        Assert.Equal(1, File.ReadAllLines(Settings1.Default.File).Length)
        Done(f)
    End Sub

    <Fact>
    Public Sub SearchListsHygrochronsOnTheScannedAdaptersOnly()
        Devices("USB1 " & A & " 21.5 62.0")
        ' USBPorts 1 limits the search to the USB1 adapter.
        Fresh().USBPorts = 1
        Dim f = Open()
        Assert.Equal(New Object() {EntryA}, f.ListSensors.Items.Cast(Of Object).ToArray())
        Devices("USB1 " & A & " 21.5 62.0", "USB1 " & C & " 20.0 50.0", "USB2 " & B & " 20.0 60.0")
        Click(f.Button2)
        ' The rescan still lists only A: C on USB1 is left out and USB2 is not scanned.
        Assert.Equal(New Object() {EntryA}, f.ListSensors.Items.Cast(Of Object).ToArray())
        ' USBPorts is raised to 2 in memory without a Save, and the next search already lists B on
        ' USB2.
        Settings1.Default.USBPorts = 2
        Click(f.Button2)
        Assert.Equal(New Object() {EntryA, EntryB}, f.ListSensors.Items.Cast(Of Object).ToArray())
        Done(f)
    End Sub

    <Fact>
    Public Sub AssignedSensorShowsCorrectedFahrenheitAndCappedHumidity()
        Devices("USB1 " & A & " 20.0 101.0", "USB2 " & B & " 20.0 103.0")
        ' The 0.5 correction applies to channel 1 only. 20.0 C gives 68 + 0.5 = 68.5, while
        ' channel 2 shows 68.
        Fresh().M_Correction1 = 0.5D
        Dim f = Open()
        f.ListSensors.SelectedItem = EntryA
        Click(f.butAddSensor1)
        Assert.Equal(EntryA, Settings1.Default.Sensor1)
        Assert.Equal("68.5", f.lblCurrentTemp1.Text)
        ' Humidity 101.0 is expected to show as 99, and 103.0 is capped at 100.
        Assert.Equal("99", f.lblCurrentHumidity1.Text)
        f.ListSensors.SelectedItem = EntryB
        Click(f.butAddSensor2)
        Assert.Equal("68", f.lblCurrentTemp2.Text)
        Assert.Equal("100", f.lblCurrentHumidity2.Text)
        Done(f)
    End Sub

    <Fact>
    Public Sub SelectingASensorPreviewsItsReadingOrLogsItsError()
        Devices("USB1 " & A & " 20.0 62.0")
        Fresh()
        Dim f = Open()
        f.ListSensors.SelectedItem = EntryA
        Pump()
        ' The preview shows 20.0 C as 68 and 62.0 as 60.
        Assert.Equal("T: 68", f.LBoxTemp.Text)
        Assert.Equal("H: 60", f.LBoxHum.Text)
        Devices("USB1 " & B & " 20.0 62.0")
        ' Clearing the selection first makes the next assignment a change, so the preview runs
        ' again. A is gone from the devices file, so the preview clears and logs Error Code 3bx.
        f.ListSensors.SelectedItem = Nothing
        f.ListSensors.SelectedItem = EntryA
        Pump()
        Assert.Equal("", f.LBoxTemp.Text)
        Assert.Contains("Error Code 3bx", Log(f))
        Done(f)
    End Sub

    <Fact>
    Public Sub LimitsAndIntervalTakeDigitsOnlyAndAreSaved()
        Devices()
        Fresh()
        Dim f = Open()
        f.tUpper1.Text = "80"
        ' Emptying the box keeps the saved 80, as asserted below.
        f.tUpper1.Text = ""
        f.tMistSPlow2.Text = "85"
        f.tboxFreq.Text = "5"
        f.rbMistCycle3.Checked = True
        ' Reload shows that each edit was saved as it was made, with no Save call.
        Settings1.Default.Reload()
        Assert.Equal(80D, Settings1.Default.tUpper1)
        Assert.Equal(85D, Settings1.Default.tMistSPlow2)
        Assert.Equal(5, Settings1.Default.RecordingInterval)
        Assert.Equal("cycle", Settings1.Default.radioMist3)
        ' Letters are refused, while digits and Backspace get through.
        Assert.False(KeyAccepted(f.tUpper1, "a"c))
        Assert.True(KeyAccepted(f.tUpper1, "7"c))
        Assert.True(KeyAccepted(f.tboxFreq, ControlChars.Back))
        Done(f)
    End Sub

    <Fact>
    Public Sub ReadingsGoToANewOrAnExistingFileOneRowEach()
        Devices("USB1 " & A & " 20.0 62.0", "USB2 " & B & " 21.0 55.0")
        With Fresh()
            .Channel1Active = True : .Sensor1 = EntryA : .Channel2Active = True : .Sensor2 = EntryB : .Save()
        End With
        Dim target As String = Path.Combine(Work, "new.csv")
        File.WriteAllText(target, "old row" & vbCrLf)
        Dim f = Open()
        f.SaveFileDialog1.FileName = target
        ' With no overwrite prompt, the file dialog is the only window that opens, and the answer
        ' presses its Save.
        f.SaveFileDialog1.OverwritePrompt = False
        ' Answer(Of Form) matches any window except the main one, which here is the file dialog.
        Answer(Of Form)(Sub(d) Press(d, "Save"))
        Click(f.butFileNew)
        Assert.Equal(target, Settings1.Default.File)
        ' Choosing a new file empties it.
        Assert.Equal(0, File.ReadAllLines(target).Length)
        Click(f.Button3)
        ' The log is filled with 230 lines, and the next start is expected to leave none of them.
        f.tboxMessage.Text = String.Join(vbCrLf, Enumerable.Repeat("old line", 230))
        Click(f.Button3)
        Assert.DoesNotContain("old line", Log(f))
        Dim rows = File.ReadAllLines(target)
        Assert.Equal(2, rows.Length)
        ' One row per start: date, time, then 20.0 C as 68, 62.0 as 60, 21.0 C as 69.8 and 55.0 as
        ' 53.
        Assert.Matches("^\d{1,2}/\d\d/\d{4}, \d{1,2}:\d\d:\d\d [AP]M, 68, 60, 69.8, 53$", rows(0))
        ' A dialog closed without Save leaves the file and its two rows as they were.
        Answer(Of Form)(Sub(d) d.Close())
        Click(f.butFileNew)
        Assert.Equal(2, File.ReadAllLines(target).Length)

        Dim existing As String = Path.Combine(Work, "existing.csv")
        File.WriteAllText(existing, "old row" & vbCrLf)
        f.OpenFileDialog1.FileName = existing
        Answer(Of Form)(Sub(d) d.Close())
        ' Appending keeps the existing row, and the next start adds one below it.
        Click(f.butFileAppend)
        Assert.Equal(existing, Settings1.Default.File)
        Click(f.Button3)
        Assert.Equal("old row", File.ReadAllLines(existing)(0))
        Assert.Equal(2, File.ReadAllLines(existing).Length)
        Done(f)
    End Sub

    <Fact>
    Public Sub BackupSensorIsAssignedSwappedInOnFailureAndAcknowledged()
        Devices("USB1 " & A & " 20.0 62.0", "USB2 " & B & " 25.0 70.0")
        With Fresh()
            .Channel1Active = True : .Sensor1 = EntryA : .Save()
        End With
        Dim f = Open()
        ' Ticking the box opens frmBackup, and the answer picks B and confirms it.
        Answer(Of frmBackup)(Sub(d)
                                 d.ListBackup.SelectedItem = EntryB
                                 Click(d.btnOK)
                             End Sub)
        f.ckBackupSensor1.Checked = True
        Assert.Equal(EntryB, f.labCh1SensorBU.Text)
        Assert.True(Settings1.Default.Ch1BUSensorAssigned)
        Assert.Equal(EntryB, Settings1.Default.Ch1BUSensor)

        ' Only B is left, so the start cannot read A and swaps B in as channel 1's sensor. B's
        ' 25.0 C shows as 77.
        Devices("USB2 " & B & " 25.0 70.0")
        Click(f.Button3)
        Assert.Equal(EntryB, Settings1.Default.Sensor1)
        Assert.Equal(EntryB, f.labCh1Sensor.Text)
        Assert.Equal("77", f.lblCurrentTemp1.Text)
        ' Once used, the backup assignment clears its checkbox, btnBU1 appears and the triggered
        ' flag is set.
        Assert.False(f.ckBackupSensor1.Checked)
        Assert.True(f.btnBU1.Visible)
        Assert.True(Settings1.Default.Ch1BUSensorTriggered)

        ' Making the swap permanent hides btnBU1 and clears the triggered flag.
        Answer(Of frmBUtrigger)(Sub(d) Click(d.btnPermanent))
        Click(f.btnBU1)
        Assert.False(f.btnBU1.Visible)
        Assert.False(Settings1.Default.Ch1BUSensorTriggered)
        Done(f)
    End Sub

    <Fact>
    Public Sub CancelledBackupPickSavesNothing()
        Devices("USB1 " & A & " 20.0 62.0", "USB2 " & B & " 25.0 70.0")
        Fresh()
        Dim f = Open()
        Answer(Of frmBackup)(Sub(d)
                                 d.ListBackup.SelectedItem = EntryB
                                 Click(d.btnCancel)
                             End Sub)
        f.ckBackupSensor2.Checked = True
        ' Cancel unticks the box again and saves no assignment.
        Assert.False(f.ckBackupSensor2.Checked)
        Assert.Equal("", f.labCh2SensorBU.Text)
        Assert.False(Settings1.Default.Ch2BUSensorAssigned)
        Done(f)
    End Sub

    <Fact>
    Public Sub ChannelThreeSwapLeavesChannelTwosBackupAlone()
        Dim entryD As String = "8C00000012345641 {DS9490} [USB1]"
        ' Sensor A is absent, so channel 3 fails over to B. Channel 2 is not active but has its
        ' own backup on sensor D.
        Devices("USB2 " & B & " 25.0 70.0", "USB1 8C00000012345641 22.0 60.0")
        With Fresh()
            .Channel3Active = True : .Sensor3 = EntryA
            .Ch2BUSensorAssigned = True : .Ch2BUSensor = entryD
            .Ch3BUSensorAssigned = True : .Ch3BUSensor = EntryB : .Save()
        End With
        Dim f = Open()
        Assert.True(f.ckBackupSensor3.Checked)
        Click(f.Button3)
        Assert.Equal(EntryB, Settings1.Default.Sensor3)
        Assert.False(f.ckBackupSensor3.Checked)
        Assert.Equal("", f.labCh3SensorBU.Text)
        ' Channel 2's backup assignment stays in place through channel 3's swap.
        Assert.True(f.ckBackupSensor2.Checked)
        Assert.Equal(entryD, f.labCh2SensorBU.Text)
        Assert.True(f.btnBU3.Visible)
        Done(f)
    End Sub

    <Fact>
    Public Sub MessageLogShowsTheWholeLog()
        Devices()
        Fresh()
        Dim f = Open()
        Dim shown As String = Nothing
        Answer(Of frmErrors)(Sub(d)
                                 shown = d.tboxErrors.Text
                                 Click(d.btnClose)
                             End Sub)
        Click(f.Button1)
        ' Button1's log window shows exactly the main window's log text.
        Assert.Equal(Log(f), shown)
        Assert.Contains("Msg 1: Application loaded successfully", shown)
        Done(f)
    End Sub

    <Fact>
    Public Sub UtilitiesSavesItsSettingsOnClose()
        Devices()
        Fresh()
        Dim f = Open()
        Answer(Of Form2)(Sub(u)
                             ' Values entered here are saved when Button6 closes the window.
                             u.tM_correct.Text = "1.5"
                             u.tUSBcount.Text = "3"
                             u.rbModeCycle2.Checked = True
                             u.Check4Plug.Checked = True
                             u.rbPollAlt.Checked = True
                             u.tbPollFreq.Text = "2"
                             Click(u.Button6)
                         End Sub)
        f.UtilitiesToolStripMenuItem.PerformClick()
        Pump()
        With Settings1.Default
            Assert.Equal(1.5D, .M_Correction1)
            Assert.Equal(3, .USBPorts)
            Assert.Equal("Cycle", .ModeSelect2)
            Assert.True(.FourPlugControll)
            Assert.True(.ComboRoomEnabled)
            Assert.True(.PollTimerEnabled)
            Assert.Equal(2, .PollFrequency_m)
        End With
        ' Panel4 is shown once the fourth plug control is on.
        Assert.True(f.Panel4.Visible)
        Answer(Of Form2)(Sub(u)
                             u.tUSBcount.Text = "4"
                             ' With an empty correction and a USB count of 4, the expected outcome
                             ' is one message box, USBPorts kept at 3 and the window closed.
                             u.tM_correct.Text = ""
                             Click(u.Button6)
                         End Sub)
        f.UtilitiesToolStripMenuItem.PerformClick()
        Pump()
        Assert.Equal(3, Settings1.Default.USBPorts)
        Assert.Equal(1, MessageBoxes)
        Assert.Empty(Application.OpenForms.OfType(Of Form2))
        Done(f)
    End Sub

    <Fact>
    Public Sub HelpOpensTheInstructionsAndAboutShowsTheVersion()
        Devices()
        Fresh()
        Dim opened As String = Path.Combine(Work, "opened.txt")
        Dim bin As String = Path.Combine(Work, "bin")
        Directory.CreateDirectory(bin)
        ' A script named xdg-open, placed first on PATH, writes the path it is given to
        ' opened.txt, so the help launch can be checked.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & opened & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        ' Deleting any earlier opened.txt means WaitFor sees only this run's launch.
        File.Delete(opened)
        Dim path0 As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & path0)
        Dim f = Open()
        Try
            f.HelpToolStripMenuItem.PerformClick()
            Assert.True(WaitFor(Function() File.Exists(opened)))
            Dim page As String = File.ReadAllText(opened).Trim()
            Assert.EndsWith("Instructions.html", page)
            Assert.Contains("Moist Room Controller", File.ReadAllText(page))
        Finally
            ' PATH is restored even if an assertion fails, so later tests run with the normal
            ' PATH.
            Environment.SetEnvironmentVariable("PATH", path0)
        End Try
        f.AboutMoistRoomToolStripMenuItem.PerformClick()
        Pump()
        Dim about = Application.OpenForms.OfType(Of AboutBox1).Single()
        ' The About box shows "Version " followed by the entry assembly's version.
        Assert.Equal("Version " & Reflection.Assembly.GetEntryAssembly().GetName().Version.ToString(), about.LabelVersion.Text)
        Click(about.OKButton)
        ' OKButton closes the About box.
        Assert.Empty(Application.OpenForms.OfType(Of AboutBox1))
        Done(f)
    End Sub
End Class
