' Polls up to four one-wire temperature and humidity devices through a USB adapter, converts each
' reading to Fahrenheit and a corrected humidity, and shows both in per-channel labels. Each poll
' method reserves the form's adapter variable, reads the device whose ID is stored in settings,
' and releases the adapter before writing to the labels. Failures inside a poll are appended to
' the message boxes under a per-channel error code. DisplayError handles a bad channel 1–3 reading
' in one of two ways: it promotes a configured backup sensor and polls again, or it calls
' Button4_Click. It then optionally emails the error text and shows a message box. The
' recording-interval box persists its value to settings as it is typed.
Imports System.Data.OleDb
Imports System.Threading
Imports com.dalsemi.onewire
Imports com.dalsemi.onewire.container
Imports IBM.Data.DB2
Imports System.Net.Mail
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Pole Sensor 1
    Private Sub poleSensor1()
        ' Decimal locals take the Double results of the library calls through implicit conversion.
        Dim currentTemp1, currentHumidity1 As Decimal
        lblCurrentTemp1.Text = ""
        lblCurrentHumidity1.Text = ""

        ' The stored sensor ID drives both the adapter port and the device lookup, so an edited or
        ' swapped setting takes effect on the next poll.
        Dim loSensor1 As String = Settings1.Default.Sensor1

        Try
            ' Substring throws ArgumentOutOfRangeException when the ID is shorter than 16
            ' characters. The port name is the four characters starting at "USB" (an ID containing
            ' "USB1" gives port "USB1"). When "USB" is absent, IndexOf returns -1 and Substring
            ' throws. Both cases land in the Catch.
            Dim rom_number As String = loSensor1.Substring(14, 2)

            ' get the onewire adapter....
            adapter = com.dalsemi.onewire.OneWireAccessProvider.getAdapter("{DS9490}", loSensor1.Substring(loSensor1.IndexOf("USB"), 4))

            ' reserve it...
            adapter.beginExclusive(True)

            ' automatic rom search...
            adapter.setSearchAllDevices()
            ' The search is opened to every device and family, and the container is then picked
            ' out by the full ID string.
            adapter.targetAllFamilies()

            ' set the speed...
            adapter.setSpeed(adapter.SPEED_REGULAR)

            ' get the weather station, using it's id...
            Dim moSensor1 As com.dalsemi.onewire.container.OneWireContainer41 = adapter.getDeviceContainer(loSensor1)

            'sbyte array to hold the data...
            Dim state_data(32) As SByte

            ' set the speed...
            adapter.setSpeed(adapter.SPEED_REGULAR)

            ' get a handle to the weather station...
            Dim osOneWireSensor As com.dalsemi.onewire.container.OneWireSensor = moSensor1

            ' read the device...
            state_data = osOneWireSensor.readDevice()

            ' do the temperature conversion...
            moSensor1.doTemperatureConvert(state_data)

            'get temperature (celsius)
            currentTemp1 = moSensor1.getTemperature(state_data) * 1.8 + 32 + Settings1.Default.M_Correction1

            ' The temperature above is Celsius*1.8+32 plus the channel correction: 20 °C with a
            ' correction of -0.5 gives 68-0.5 = 67.5. Humidity subtracts a fixed 2 and then adds
            ' the channel correction.
            currentHumidity1 = moSensor1.getHumidity(state_data) - 2 + Settings1.Default.H_Correction1
            ' Anything above 99.9 is clamped to 100, for example a raw 101.5 with a correction of
            ' 0.5 gives 100.0, which becomes 100. Nothing clamps the low end, so a negative
            ' correction can push the value below zero.
            If currentHumidity1 > 99.9 Then
                currentHumidity1 = 100
            End If

            'release the lock...
            adapter.endExclusive()

            ' free the port...
            adapter.freePort()

            ' The adapter is already released at this point, so if DisplayError polls this channel
            ' again it can reserve the adapter afresh.
            If IsNumeric(currentTemp1) = True Then
                ' Math.Round on a Decimal rounds half to even by default, so 67.25 shows as 67.2
                ' and 67.35 as 67.4.
                lblCurrentTemp1.Text = Math.Round(currentTemp1, 1)
            Else
                lblCurrentTemp1.Text = "err"
                ' DisplayError may replace Settings1.Default.Sensor1 with the backup ID and call
                ' poleSensor1 again, so this method can re-enter itself once.
                DisplayError("Sensor 1 reading error", 1)
            End If

            If IsNumeric(currentHumidity1) = True Then
                lblCurrentHumidity1.Text = Math.Round(currentHumidity1, 1)
            Else
                lblCurrentHumidity1.Text = "err"
            End If
        Catch ex As Exception
            'release the lock...
            adapter.endExclusive()

            ' free the port...
            adapter.freePort()

            ' tboxMessage keeps a running log, while tboxMessage2 holds only the latest error.
            ' Code 3 marks channel 1.
            tboxMessage.Text &= "Error Code 3: " & ex.Message & vbCrLf
            tboxMessage2.Text = "Error Code 3: " & ex.Message
        End Try
    End Sub

    'Pole Sensor 2
    Private Sub poleSensor2()
        ' Works the same way as poleSensor1, using Sensor2, M_Correction2 and H_Correction2.
        ' Errors are logged as code 4.
        Dim currentTemp2, currentHumidity2 As Decimal
        lblCurrentTemp2.Text = ""
        lblCurrentHumidity2.Text = ""

        Dim loSensor2 As String = Settings1.Default.Sensor2

        Try
            Dim rom_number As String = loSensor2.Substring(14, 2)

            ' get the onewire adapter....
            adapter = com.dalsemi.onewire.OneWireAccessProvider.getAdapter("{DS9490}", loSensor2.Substring(loSensor2.IndexOf("USB"), 4))

            ' reserve it...
            adapter.beginExclusive(True)

            ' automatic rom search...
            adapter.setSearchAllDevices()
            adapter.targetAllFamilies()

            ' set the speed...
            adapter.setSpeed(adapter.SPEED_REGULAR)

            ' get the weather station, using it's id...
            Dim moSensor2 As com.dalsemi.onewire.container.OneWireContainer41 = adapter.getDeviceContainer(loSensor2)

            'sbyte array to hold the data...
            Dim state_data(32) As SByte

            ' set the speed...
            adapter.setSpeed(adapter.SPEED_REGULAR)

            ' get a handle to the weather station...
            Dim osOneWireSensor As com.dalsemi.onewire.container.OneWireSensor = moSensor2

            ' read the device...
            state_data = osOneWireSensor.readDevice()

            ' do the temperature conversion...
            moSensor2.doTemperatureConvert(state_data)

            'get temperature (celsius)
            currentTemp2 = moSensor2.getTemperature(state_data) * 1.8 + 32 + Settings1.Default.M_Correction2

            currentHumidity2 = moSensor2.getHumidity(state_data) - 2 + Settings1.Default.H_Correction2
            If currentHumidity2 > 99.9 Then
                currentHumidity2 = 100
            End If

            'release the lock...
            adapter.endExclusive()

            ' free the port...
            adapter.freePort()


            If IsNumeric(currentTemp2) = True Then
                lblCurrentTemp2.Text = Math.Round(currentTemp2, 1)
            Else
                lblCurrentTemp2.Text = "err"
                ' Channel 2 gets the same backup-or-shutdown handling in DisplayError as channel
                ' 1.
                DisplayError("Sensor 2 reading error", 2)
            End If

            If IsNumeric(currentHumidity2) = True Then
                lblCurrentHumidity2.Text = Math.Round(currentHumidity2, 1)
            Else
                lblCurrentHumidity2.Text = "err"
            End If

        Catch ex As Exception

            'release the lock...
            adapter.endExclusive()

            ' free the port...
            adapter.freePort()

            ' Code 4 marks channel 2 in both message boxes.
            tboxMessage.Text &= "Error Code 4: " & ex.Message & vbCrLf
            tboxMessage2.Text = "Error Code 4: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as poleSensor1, using Sensor3 and its corrections. Errors are logged as
    ''' code 5a.
    ''' </summary>
    Private Sub poleSensor3()
        Dim currentTemp3, currentHumidity3 As Decimal
        lblCurrentTemp3.Text = ""
        lblCurrentHumidity3.Text = ""

        Dim loSensor3 As String = Settings1.Default.Sensor3

        Try
            Dim rom_number As String = loSensor3.Substring(14, 2)

            ' get the onewire adapter....
            adapter = com.dalsemi.onewire.OneWireAccessProvider.getAdapter("{DS9490}", loSensor3.Substring(loSensor3.IndexOf("USB"), 4))

            ' reserve it...
            adapter.beginExclusive(True)

            ' automatic rom search...
            adapter.setSearchAllDevices()
            adapter.targetAllFamilies()

            ' set the speed...
            adapter.setSpeed(adapter.SPEED_REGULAR)

            ' get the weather station, using it's id...
            Dim moSensor3 As com.dalsemi.onewire.container.OneWireContainer41 = adapter.getDeviceContainer(loSensor3)

            'sbyte array to hold the data...
            Dim state_data(32) As SByte

            ' set the speed...
            adapter.setSpeed(adapter.SPEED_REGULAR)

            ' get a handle to the weather station...
            Dim osOneWireSensor As com.dalsemi.onewire.container.OneWireSensor = moSensor3

            ' read the device...
            state_data = osOneWireSensor.readDevice()

            ' do the temperature conversion...
            moSensor3.doTemperatureConvert(state_data)

            'get temperature (celsius)
            currentTemp3 = moSensor3.getTemperature(state_data) * 1.8 + 32 + Settings1.Default.M_Correction3

            currentHumidity3 = moSensor3.getHumidity(state_data) - 2 + Settings1.Default.H_Correction3
            If currentHumidity3 > 99.9 Then
                currentHumidity3 = 100
            End If

            'release the lock...
            adapter.endExclusive()

            ' free the port...
            adapter.freePort()

            If IsNumeric(currentTemp3) = True Then
                lblCurrentTemp3.Text = Math.Round(currentTemp3, 1)
            Else
                lblCurrentTemp3.Text = "err"
                ' DisplayError may swap in the channel 3 backup and call this method again.
                DisplayError("Sensor 3 reading error", 3)
            End If

            If IsNumeric(currentHumidity3) = True Then
                lblCurrentHumidity3.Text = Math.Round(currentHumidity3, 1)
            Else
                lblCurrentHumidity3.Text = "err"
            End If

        Catch ex As Exception
            'release the lock...
            adapter.endExclusive()

            ' free the port...
            adapter.freePort()

            tboxMessage.Text &= "Error Code 5a: " & ex.Message & vbCrLf
            tboxMessage2.Text = "Error Code 5a: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as poleSensor1, using Sensor4 and its corrections. Errors are logged as
    ''' code 5b.
    ''' </summary>
    Private Sub poleSensor4()
        Dim currentTemp4, currentHumidity4 As Decimal
        lblCurrentTemp4.Text = ""
        lblCurrentHumidity4.Text = ""

        Dim loSensor4 As String = Settings1.Default.Sensor4

        Try
            Dim rom_number As String = loSensor4.Substring(14, 2)

            ' get the onewire adapter....
            adapter = com.dalsemi.onewire.OneWireAccessProvider.getAdapter("{DS9490}", loSensor4.Substring(loSensor4.IndexOf("USB"), 4))

            ' reserve it...
            adapter.beginExclusive(True)

            ' automatic rom search...
            adapter.setSearchAllDevices()
            adapter.targetAllFamilies()

            ' set the speed...
            adapter.setSpeed(adapter.SPEED_REGULAR)

            ' get the weather station, using it's id...
            Dim moSensor4 As com.dalsemi.onewire.container.OneWireContainer41 = adapter.getDeviceContainer(loSensor4)

            'sbyte array to hold the data...
            Dim state_data(32) As SByte

            ' set the speed...
            adapter.setSpeed(adapter.SPEED_REGULAR)

            ' get a handle to the weather station...
            Dim osOneWireSensor As com.dalsemi.onewire.container.OneWireSensor = moSensor4

            ' read the device...
            state_data = osOneWireSensor.readDevice()

            ' do the temperature conversion...
            moSensor4.doTemperatureConvert(state_data)

            'get temperature (celsius)
            currentTemp4 = moSensor4.getTemperature(state_data) * 1.8 + 32 + Settings1.Default.M_Correction4


            currentHumidity4 = moSensor4.getHumidity(state_data) - 2 + Settings1.Default.H_Correction4
            If currentHumidity4 > 99.9 Then
                currentHumidity4 = 100
            End If

            'release the lock...
            adapter.endExclusive()

            ' free the port...
            adapter.freePort()

            If IsNumeric(currentTemp4) = True Then
                lblCurrentTemp4.Text = Math.Round(currentTemp4, 1)
            Else
                lblCurrentTemp4.Text = "err"
                ' DisplayError has no branch for channel 4, so here only the optional email and
                ' the final message box run, with no backup swap or Button4_Click.
                DisplayError("2nd Heat Sensor for 4th Channel reading error", 4)
            End If

            If IsNumeric(currentHumidity4) = True Then
                lblCurrentHumidity4.Text = Math.Round(currentHumidity4, 1)
            Else
                lblCurrentHumidity4.Text = "err"
            End If

        Catch ex As Exception
            'release the lock...
            adapter.endExclusive()

            ' free the port...
            adapter.freePort()

            ' Code 5b marks channel 4.
            tboxMessage.Text &= "Error Code 5b: " & ex.Message & vbCrLf
            tboxMessage2.Text = "Error Code 5b: " & ex.Message
        End Try
    End Sub



    ''' <summary>
    ''' The interval is saved on every change that parses as a whole number. Empty text, or digits
    ''' beyond the Integer range, fail the parse, so the stored interval keeps its last value.
    ''' </summary>
    Private Sub tboxFreq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tboxFreq.TextChanged
        Dim interval As Integer
        If Integer.TryParse(tboxFreq.Text, interval) Then
            Settings1.Default.RecordingInterval = interval
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tboxFreq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tboxFreq.KeyPress
        ' IsNumeric on the typed character lets digits through, and Backspace is allowed
        ' explicitly. Every other key is marked handled and so never reaches the box. Pasted text
        ' skips this filter, which is why TextChanged still has to parse.
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

#End Region

    ''' <summary>
    ''' The channel number selects which settings and controls are touched. Only channels 1 to 3
    ''' have a branch. isError becomes the email subject passed to ExecuteEmail.
    ''' </summary>
    Private Sub DisplayError(ByVal errortext As String, ByVal channel As Integer)
        Dim isError As String = ""
        If channel = 1 Then
            If Settings1.Default.Ch1BUSensorAssigned Then
                ' The old ID is captured before it is overwritten so the message can name the
                ' sensor to check.
                Dim previousSensor As String = Settings1.Default.Sensor1
                ' Promotes the backup ID to the primary slot. From then on poleSensor1 reads the
                ' backup device.
                Settings1.Default.Sensor1 = Settings1.Default.Ch1BUSensor
                labCh1Sensor.Text = Settings1.Default.Ch1BUSensor

                ' Clearing the Assigned flag before the repeat poll matters. If the backup also
                ' fails, the nested DisplayError call takes the Else branch instead of swapping
                ' again.
                Settings1.Default.Ch1BUSensorAssigned = False
                Settings1.Default.Ch1BUSensor = ""
                Settings1.Default.Ch1BUSensorTriggered = True
                ' Saving persists the swap, the cleared backup and the Triggered flag across
                ' restarts.
                Settings1.Default.Save()
                ckBackupSensor1.Checked = False
                labCh1SensorBU.Text = ""
                ' The repeat poll refreshes the channel 1 labels from the backup before any
                ' message appears.
                poleSensor1()

                errortext = errortext & ". Channel 1 Backup Sensor was enabled and assigned to Channel 1. Check the previous Sensor (ID " & previousSensor & ")."
                isError = "MOIST ROOM SENSOR ERROR - BACKUP SENSOR ACTIVATED"
                ' In this path the same text is shown here and again by the final MessageBox at
                ' the end of the method.
                MessageBox.Show(errortext)
                btnBU1.Visible = True
            Else
                isError = "MOIST ROOM RECORDING SHUT DOWN DUE TO SENSOR ERROR"
                ' Button4_Click is called with Nothing for both sender and e, so that handler must
                ' not dereference either argument.
                Button4_Click(Nothing, Nothing)
            End If
        End If

        If channel = 2 Then
            ' Mirrors the channel 1 branch using the Ch2 settings, checkbox, labels and btnBU2.
            If Settings1.Default.Ch2BUSensorAssigned Then
                Dim previousSensor As String = Settings1.Default.Sensor2
                Settings1.Default.Sensor2 = Settings1.Default.Ch2BUSensor
                labCh2Sensor.Text = Settings1.Default.Ch2BUSensor

                ' Cleared before poleSensor2 runs again, so a second failure falls through to the
                ' shutdown branch.
                Settings1.Default.Ch2BUSensorAssigned = False
                Settings1.Default.Ch2BUSensor = ""
                Settings1.Default.Ch2BUSensorTriggered = True
                Settings1.Default.Save()
                ckBackupSensor2.Checked = False
                labCh2SensorBU.Text = ""
                poleSensor2()

                errortext = errortext & ". Channel 2 Backup Sensor was enabled and assigned to Channel 2. Check the previous Sensor (ID " & previousSensor & ")."
                isError = "MOIST ROOM SENSOR ERROR - BACKUP SENSOR ACTIVATED"
                MessageBox.Show(errortext)
                btnBU2.Visible = True
            Else
                isError = "MOIST ROOM RECORDING SHUT DOWN DUE TO SENSOR ERROR"
                ' Same handling as channel 1 when no channel 2 backup is assigned.
                Button4_Click(Nothing, Nothing)
            End If
        End If

        If channel = 3 Then
            ' Mirrors the channel 1 branch using the Ch3 settings, checkbox, labels and btnBU3.
            If Settings1.Default.Ch3BUSensorAssigned Then
                Dim previousSensor As String = Settings1.Default.Sensor3
                Settings1.Default.Sensor3 = Settings1.Default.Ch3BUSensor
                labCh3Sensor.Text = Settings1.Default.Ch3BUSensor

                ' Cleared before poleSensor3 runs again, so the swap happens at most once per
                ' assigned backup.
                Settings1.Default.Ch3BUSensorAssigned = False
                Settings1.Default.Ch3BUSensor = ""
                Settings1.Default.Ch3BUSensorTriggered = True
                Settings1.Default.Save()
                ckBackupSensor3.Checked = False
                labCh3SensorBU.Text = ""
                poleSensor3()

                errortext = errortext & ". Channel 3 Backup Sensor was enabled and assigned to Channel 3. Check the previous Sensor (ID " & previousSensor & ")."
                isError = "MOIST ROOM SENSOR ERROR - BACKUP SENSOR ACTIVATED"
                MessageBox.Show(errortext)
                btnBU3.Visible = True
            Else
                isError = "MOIST ROOM RECORDING SHUT DOWN DUE TO SENSOR ERROR"
                ' Same handling as channel 1 when no channel 3 backup is assigned.
                Button4_Click(Nothing, Nothing)
            End If
        End If

        ' The email carries errortext, which includes the appended backup notice whenever a swap
        ' happened.
        If Settings1.Default.EmailError Then
            ExecuteEmail(errortext, isError)
        End If
        ' Shown for every channel, including channel 4, after any email has been sent.
        MessageBox.Show(errortext)
    End Sub
End Class
