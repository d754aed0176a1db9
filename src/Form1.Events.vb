' Handles the main window's menu, button, checkbox, timer and closing events for a climate
' controller that reads 1-Wire temperature and humidity sensors through a USB adapter, and can log
' readings to a remote SQL Server or DB2 database. Sensor reads share the form-level adapter field
' and always follow the same sequence: get the adapter, take exclusive access, read, then end
' exclusive access and free the port. Settings1.Default holds the persistent channel, sensor and
' database configuration that these handlers read and save. Results and errors are appended to
' tboxMessage as a running log, while tboxMessage2 shows only the latest message.
Imports com.dalsemi.onewire
Imports com.dalsemi.onewire.container
Imports com.dalsemi.onewire.utils
Imports System
Imports System.Net
Imports System.Diagnostics
Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports IBM.Data.DB2

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Envent Subroutines"

    Private Sub UtilitiesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UtilitiesToolStripMenuItem.Click
        Dim fUtil As New Form2

        ' ShowDialog blocks until Form2 closes, so the FourthOutletEnabled value read below
        ' reflects whatever was chosen in the utilities dialog.
        fUtil.ShowDialog(Me)

        ' With the fourth outlet on, panels 2 and 3 are hidden and panel 4 is shown in their
        ' place; with it off, only panel 4 and its label are hidden.
        If Form2.FourthOutletEnabled = True Then
            Panel2.Visible = False
            Panel3.Visible = False
            Panel4.Visible = True
            Label4thHeater.Visible = True
        Else
            Panel4.Visible = False
            Label4thHeater.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Averages the current readings of the active channels and inserts one row into the remote log
    ''' table chosen by REMOTE_DatabaseTpye; any failure is caught and reported as code 33 rather
    ''' than thrown.
    ''' </summary>
    Private Sub RecordOnRemoteServer()
        Try
            Dim myDataSource As String = Settings1.Default.REMOTE_DataSource
            Dim myDatabase As String = Settings1.Default.REMOTE_Database
            Dim myUserID As String = Settings1.Default.REMOTE_UserID
            Dim myPassword As String = Settings1.Default.REMOTE_Password
            Dim myPCName As String = System.Net.Dns.GetHostName()
            Dim myPort As String = Settings1.Default.REMOTE_Port
            Dim temp2 As Decimal = 0
            Dim hum2 As Decimal = 0
            Dim temp3 As Decimal = 0
            Dim hum3 As Decimal = 0
            ' Channel 1 is always counted, so the divisor is at least 1 and never zero.
            Dim channelCount As Integer = 1
            ' CDec throws on label text that is not numeric, which sends control to the code 33
            ' handler and skips the insert.
            Dim temp1 As Decimal = CDec(lblCurrentTemp1.Text)
            Dim hum1 As Decimal = CDec(lblCurrentHumidity1.Text)

            If Settings1.Default.Channel2Active = True Then
                temp2 = CDec(lblCurrentTemp2.Text)
                hum2 = CDec(lblCurrentHumidity2.Text)
                channelCount += 1
            End If

            If Settings1.Default.Channel3Active = True Then
                temp3 = CDec(lblCurrentTemp3.Text)
                hum3 = CDec(lblCurrentHumidity3.Text)
                channelCount += 1
            End If

            ' Inactive channels add 0 and are not counted: with 70.0, 72.0 and channel 3 off,
            ' (70.0 + 72.0 + 0) / 2 gives 71.0.
            Dim avgTemp As Decimal = Math.Round((temp1 + temp2 + temp3) / channelCount, 1)
            Dim avgHum As Decimal = Math.Round((hum1 + hum2 + hum3) / channelCount, 1)

            ' Any value other than "SQLServer" takes the DB2 branch.
            If Settings1.Default.REMOTE_DatabaseTpye = "SQLServer" Then
                ' SQL Server takes the port after a comma in Data Source, for example "host,
                ' 1433".
                Dim sqlConnString As String = "Data Source=" & myDataSource & ", " & myPort & ";Initial Catalog=" & myDatabase & ";Persist Security Info=True;User ID=" & myUserID & ";Password=" & myPassword
                Dim sqlInsert As String = "INSERT INTO ROOM_LOG (ROOM_ID, LOGTIME, TEMP, HUMIDITY, SOURCE, ROOM_ID2, TEMP2, HUMIDITY2, ROOM_ID3, TEMP3, HUMIDITY3) VALUES (@RoomID, @LogTime, @Temp, @Humidity, @Source, NULL, NULL, NULL, NULL, NULL, NULL)"
                Using sqlConn As New SqlConnection(sqlConnString)
                    Dim sqlCmd As New SqlCommand(sqlInsert, sqlConn)
                    sqlCmd.Parameters.AddWithValue("@RoomID", Settings1.Default.REMOTE_Room1)
                    ' CStr formats the time with the current culture settings.
                    sqlCmd.Parameters.AddWithValue("@LogTime", CStr(DateTime.Now))
                    sqlCmd.Parameters.AddWithValue("@Temp", avgTemp)
                    sqlCmd.Parameters.AddWithValue("@Humidity", avgHum)
                    sqlCmd.Parameters.AddWithValue("@Source", myPCName)
                    sqlConn.Open()
                    sqlCmd.ExecuteNonQuery()
                    sqlConn.Close()
                End Using
            Else
                ' DB2 expects the port after a colon in Server, for example "host:50000".
                Dim db2ConnString As String = "Database=" & myDatabase & ";User ID=" & myUserID & ";Password=" & myPassword & ";Server=" & myDataSource & ":" & myPort
                ' LOG_ID is computed in the statement as the largest existing LOG_ID plus one, or
                ' 1 when the table is empty.
                Dim db2Insert As String = "INSERT INTO IXRIVO.MOIST_ROOM (LOG_ID, FROM_PC, LOGTIME, ROOM_ID1, TEMP1, HUMIDITY1, ROOM_ID2, TEMP2, HUMIDITY2, ROOM_ID3, TEMP3, HUMIDITY3) VALUES ((SELECT COALESCE (MAX(LOG_ID), 0) + 1 FROM IXRIVO.MOIST_ROOM), ?, ?, ?, ?, ?, NULL, NULL, NULL, NULL, NULL, NULL)"
                Using db2Conn As New DB2Connection(db2ConnString)
                    Dim db2Cmd As New DB2Command(db2Insert, db2Conn)
                    ' The DB2 placeholders are positional, so these parameters must be added in
                    ' the same order as the five question marks in the statement.
                    db2Cmd.Parameters.Add(New DB2Parameter("FromPC", myPCName))
                    ' This pattern yields DB2's timestamp string form, for example
                    ' 2020-01-31-13.45.07.000000.
                    db2Cmd.Parameters.Add(New DB2Parameter("LogTime", Format(DateTime.Now, "yyyy-MM-dd-HH.mm.ss.ffffff")))
                    db2Cmd.Parameters.Add(New DB2Parameter("RoomID1", Settings1.Default.REMOTE_Room1))
                    db2Cmd.Parameters.Add(New DB2Parameter("Temp1", temp1))
                    db2Cmd.Parameters.Add(New DB2Parameter("Humidity1", hum1))
                    db2Conn.Open()
                    db2Cmd.ExecuteNonQuery()
                    db2Conn.Close()
                End Using
            End If

            tboxMessage.Text &= "Msg 33: Values successfully recorded on remote server at " & DateTime.Now.ToString & "." & vbCrLf
            tboxMessage2.Text = "Msg 33: Values successfully recorded on remote server at " & DateTime.Now.ToString & "."

        Catch ex As Exception
            tboxMessage.Text &= "Error Code 33: " & ex.Message & vbCrLf
            tboxMessage2.Text = "Error Code 33: " & ex.Message
        End Try
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        ' Process.Start opens the HTML file with its associated default program, looked up next to
        ' the executable.
        Process.Start(AppDomain.CurrentDomain.BaseDirectory & "Instructions.html")
    End Sub

    Private Sub AboutMoistRoomToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutMoistRoomToolStripMenuItem.Click
        Dim fAbout As New AboutBox1
        ' Show is modeless, so the about box does not block the main form.
        fAbout.Show()
    End Sub

    ''' <summary>
    ''' Saves the selected list entry as the channel 4 sensor, shows it on the label and polls that
    ''' sensor right away instead of waiting for the next timer tick.
    ''' </summary>
    Private Sub butAddSensor4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAddSensor4.Click
        Settings1.Default.Sensor4 = CStr(ListSensors.SelectedItem)
        Settings1.Default.Save()
        labCh4Sensor.Text = CStr(ListSensors.SelectedItem)
        poleSensor4()
    End Sub
 
    'The code below is all the extra crap we need to do if the program dies, to make sure we don't leave equipment running. Kind of like a stack.
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Every heat, cool and mist output is switched off before the window size is saved: four
        ' heat outputs, three cool and three mist.
        TurnHeatOff()
        TurnHeatOff2()
        TurnHeatOff3()
        TurnHeatOff4()
        TurnCoolOff()
        TurnCoolOff2()
        TurnCoolOff3()
        TurnMistOff()
        TurnMistOff2()
        TurnMistOff3()

        Settings1.Default.FormWidth = Me.Width
        Settings1.Default.FormHeight = Me.Height
        Settings1.Default.Save()

    End Sub

    Private Sub ckBackupSensor1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckBackupSensor1.CheckedChanged
        ' While FormLoaded is False, check changes skip the picker dialog.
        If FormLoaded = True Then
            If ckBackupSensor1.Checked = True Then
                Dim fbackup As New frmBackup
                ' These frmBackup members are reset before each use so that values left over from
                ' an earlier pick cannot be taken as this result.
                frmBackup.BUcancelled = False
                frmBackup.ReturnString = ""
                ' The array is sized to one more slot than there are sensors, and the loop fills
                ' only the first Count slots.
                ReDim frmBackup.myString(0 To ListSensors.Items.Count)
                Dim i As Integer
                For i = 0 To ListSensors.Items.Count - 1
                    frmBackup.myString(i) = CStr(ListSensors.Items.Item(i))
                Next
                frmBackup.TargetChannel = 1
                ' ShowDialog blocks, so ReturnString and BUcancelled hold the user's choice once
                ' this returns.
                fbackup.ShowDialog(Me)
                labCh1SensorBU.Text = frmBackup.ReturnString
                If frmBackup.BUcancelled = True Then
                    labCh1SensorBU.Text = ""
                End If
                If labCh1SensorBU.Text = "" Then
                    ' Unchecking here raises CheckedChanged again; that pass takes the Else branch
                    ' and clears the label, so a cancelled or empty pick leaves the channel with
                    ' no backup.
                    ckBackupSensor1.Checked = False
                End If
            Else
                labCh1SensorBU.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the same as the channel 1 handler, but for channel 2 and its backup label.
    ''' </summary>
    Private Sub ckBackupSensor2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckBackupSensor2.CheckedChanged
        If FormLoaded = True Then
            If ckBackupSensor2.Checked = True Then
                Dim fbackup As New frmBackup
                frmBackup.BUcancelled = False
                frmBackup.ReturnString = ""
                ReDim frmBackup.myString(0 To ListSensors.Items.Count)
                Dim i As Integer
                For i = 0 To ListSensors.Items.Count - 1
                    frmBackup.myString(i) = CStr(ListSensors.Items.Item(i))
                Next
                frmBackup.TargetChannel = 2
                fbackup.ShowDialog(Me)
                labCh2SensorBU.Text = frmBackup.ReturnString
                If frmBackup.BUcancelled = True Then
                    labCh2SensorBU.Text = ""
                End If
                If labCh2SensorBU.Text = "" Then
                    ckBackupSensor2.Checked = False
                End If
            Else
                labCh2SensorBU.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the same as the channel 1 handler, but for channel 3 and its backup label.
    ''' </summary>
    Private Sub ckBackupSensor3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckBackupSensor3.CheckedChanged
        If FormLoaded = True Then
            If ckBackupSensor3.Checked = True Then
                Dim fbackup As New frmBackup
                frmBackup.BUcancelled = False
                frmBackup.ReturnString = ""
                ReDim frmBackup.myString(0 To ListSensors.Items.Count)
                Dim i As Integer
                For i = 0 To ListSensors.Items.Count - 1
                    frmBackup.myString(i) = CStr(ListSensors.Items.Item(i))
                Next
                frmBackup.TargetChannel = 3
                fbackup.ShowDialog(Me)
                labCh3SensorBU.Text = frmBackup.ReturnString
                If frmBackup.BUcancelled = True Then
                    labCh3SensorBU.Text = ""
                End If
                If labCh3SensorBU.Text = "" Then
                    ckBackupSensor3.Checked = False
                End If
            Else
                labCh3SensorBU.Text = ""
            End If
        End If
    End Sub

    Private Sub btnBU1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBU1.Click
        Dim fTrig As New frmBUtrigger
        ' TargetChannel is set before the dialog opens so the trigger form knows which channel it
        ' acts on.
        frmBUtrigger.TargetChannel = 1
        fTrig.ShowDialog(Me)
        ' Once the trigger has been made permanent, the button is hidden so it cannot be used
        ' again.
        If frmBUtrigger.MakePermanent = True Then
            btnBU1.Visible = False
        End If
    End Sub

    Private Sub btnBU2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBU2.Click
        Dim fTrig As New frmBUtrigger
        frmBUtrigger.TargetChannel = 2
        fTrig.ShowDialog(Me)
        If frmBUtrigger.MakePermanent = True Then
            btnBU2.Visible = False
        End If
    End Sub

    Private Sub btnBU3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBU3.Click
        Dim fTrig As New frmBUtrigger
        frmBUtrigger.TargetChannel = 3
        fTrig.ShowDialog(Me)
        If frmBUtrigger.MakePermanent = True Then
            btnBU3.Visible = False
        End If
    End Sub

    Private Sub ListSensors_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ListSensors.SelectedIndexChanged
        ' Both readouts are blanked first so a failed or empty selection never leaves an older
        ' sensor's values on screen.
        LBoxTemp.Text = ""
        LBoxHum.Text = ""

        If ListSensors.SelectedItem Is Nothing Then
            Exit Sub
        End If

        Dim myAdapterString As String = CStr(ListSensors.SelectedItem)

        Try
            Dim mySerialNumber As String = myAdapterString.Substring(14, 2)
            ' The port name is the four characters starting at "USB" in the list entry, for
            ' example "USB1"; if an entry lacks "USB", IndexOf returns -1, Substring throws, and
            ' control goes to the 3bx handler.
            adapter = com.dalsemi.onewire.OneWireAccessProvider.getAdapter("{DS9490}", myAdapterString.Substring(myAdapterString.IndexOf("USB"), 4))
            ' Exclusive access is taken before any bus operation and released on both the success
            ' path and the error path.
            adapter.beginExclusive(True)
            adapter.setSearchAllDevices()
            adapter.targetAllFamilies()
            adapter.setSpeed(adapter.SPEED_REGULAR)

            Dim MySensor As OneWireContainer41 = CType(adapter.getDeviceContainer(myAdapterString), OneWireContainer41)

            Dim state(0 To 32) As SByte
            Dim mySingleSensor As com.dalsemi.onewire.container.OneWireSensor = MySensor
            ' readDevice returns the device state buffer that the conversion and getters below
            ' use.
            state = mySingleSensor.readDevice
            MySensor.doTemperatureConvert(state)

            ' Converts Celsius to Fahrenheit: 20 C becomes 20 * 1.8 + 32 = 68 F.
            Dim receivedTemp As Decimal = CType(((MySensor.getTemperature(state) * 1.8) + 32), Decimal)
            ' Two points are subtracted from the reported humidity, so a raw 102.5 becomes 100.5,
            ' which the check below caps at 100.
            Dim receivedHum As Decimal = CType((MySensor.getHumidity(state) - 2), Decimal)

            'Just in case the caclulations give us some crazy value higher than 100
            If receivedHum > 99.9 Then
                receivedHum = 100
            End If

            adapter.endExclusive()
            adapter.freePort()

            If IsNumeric(receivedTemp) Then
                LBoxTemp.Text = "T: " & Decimal.Round(receivedTemp, 1).ToString
            Else
                LBoxTemp.Text = "err"
                DisplayError("Selected Sensor reading error", 1)
            End If

            If IsNumeric(receivedHum) Then
                LBoxHum.Text = "H: " & Decimal.Round(receivedHum, 1).ToString
            Else
                LBoxHum.Text = "err"
            End If

            ' After a successful read the label is set to "Reset".
            LabelBox.Text = "Reset"

        Catch ex As Exception
            adapter.endExclusive()
            adapter.freePort()
            tboxMessage.Text &= "Error Code 3bx: " & ex.Message & vbCrLf
            tboxMessage2.Text = "Error Code 3bx: " & ex.Message
        End Try

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim ferr As New frmErrors
        ' The entire message log is handed to the errors form before it is shown.
        frmErrors.errorString = tboxMessage.Text
        ferr.ShowDialog(Me)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Follows the same adapter sequence as the list selection handler, but only reads the
            ' device state and shows any exception in a message box.
            Dim MyAdapterString As String = CStr(ListSensors.SelectedItem)
            adapter = com.dalsemi.onewire.OneWireAccessProvider.getAdapter("{DS9490}", MyAdapterString.Substring(MyAdapterString.IndexOf("USB"), 4))
            adapter.beginExclusive(True)
            adapter.setSearchAllDevices()
            adapter.targetAllFamilies()
            adapter.setSpeed(adapter.SPEED_REGULAR)

            Dim MySensor As OneWireContainer41 = CType(adapter.getDeviceContainer(MyAdapterString), OneWireContainer41)
            Dim state(0 To 32) As SByte

            adapter.setSpeed(adapter.SPEED_REGULAR)
            Dim mySingleSensor As com.dalsemi.onewire.container.OneWireSensor = MySensor
            state = mySingleSensor.readDevice
            adapter.endExclusive()
            adapter.freePort()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The list is emptied before FindSensors runs, so entries from earlier searches are not
        ' kept.
        ListSensors.Items.Clear()
        FindSensors()
    End Sub

    ''' <summary>
    ''' On each tick, polls only the channels marked active in settings; the fourth sensor is polled
    ''' when FourPlugControll is set.
    ''' </summary>
    Private Sub TimerPoll_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPoll.Tick
        If Settings1.Default.Channel1Active = True Then
            poleSensor1()
        End If

        If Settings1.Default.Channel2Active = True Then
            poleSensor2()
        End If

        If Settings1.Default.Channel3Active = True Then
            poleSensor3()
        End If

        If Settings1.Default.FourPlugControll = True Then
            poleSensor4()
        End If
    End Sub

#End Region

End Class
