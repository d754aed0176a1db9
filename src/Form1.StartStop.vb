Option Strict On
Option Explicit On 

Imports System
Imports System.IO.Ports
Imports System.IO
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports IBM.Data.DB2
Imports OneWireAPI.NET
Imports System.Drawing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    'This file is the main form that combines all the functions

#Region "button3"
    ''' <summary>
    ''' Starts control, or restarts it after settings change. Each pass polls, records, switches
    ''' every active channel, then arms the recording, poll and mist timers. Any exception stops the
    ''' rest of the routine and is shown as Error Code 6.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'This routine initiates and constantly improves the reading temp and humidity, record in database and have them displayed on the screen
        'This routine needs to be called after any changes to the db.  It does most of the controlling routines.

        Dim CurrentTemp1 As Decimal

        ' To start, or after to reset all variables
        Try
            ' The continuous mist counters restart from zero on every start or restart.
            MistTickContinuous1 = 0
            MistTickContinuous2 = 0
            MistTickContinuous3 = 0

            ' To start and continue taking readings of temperature and humidity.
            If Settings1.Default.Channel1Active = True Then
                ' Sensors are polled before the control blocks, which act on whatever text the
                ' temperature labels hold at that point.
                poleSensor1()
            End If
            If Settings1.Default.Channel2Active = True Then
                poleSensor2()
            End If
            If Settings1.Default.Channel3Active = True Then
                poleSensor3()
            End If
            ' Channel 4 is enabled by FourPlugControll, not by a channel setting.
            If Settings1.Default.FourPlugControll = True Then
                poleSensor4()
            End If


            ' The main log box is appended to on every run, while the second box holds only the
            ' latest message.
            tboxMessage.Text &= "Last recording: " & Date.Now & vbCrLf
            tboxMessage2.Text = "Last recording: " & Date.Now

            ' To write these readings into circular database and into .csv files
            RecordReadings()

            '&----------find lower and upper temp in range for Channel 1 if selected

            If Settings1.Default.Channel1Active = True Then
                ' A non-numeric reading skips control for this channel only and reports it. The
                ' other channels still run.
                If IsNumeric(lblCurrentTemp1.Text) Then
                    Dim Upper_temp_range1 As Decimal
                    Dim UpperTemp1 As Decimal
                    Dim LowerTemp1 As Decimal
                    Dim Lower_temp_range1 As Decimal

                    ' This value also sets the band centre for channel 2 when linked and for
                    ' channel 4 always, so the channel 1 block must run before those blocks. That
                    ' is why it is declared outside the channel 1 block.
                    CurrentTemp1 = Convert.ToDecimal(lblCurrentTemp1.Text)   'use lblCurrentText 1,3 or 4 as per above
                    ' Example: upper 25 with offset 2 gives an outer limit of 27, and lower 20
                    ' with offset 2 gives 18. Any textbox that cannot be converted throws here,
                    ' which jumps to Error Code 6 and skips the timer and button setup below.
                    Upper_temp_range1 = Convert.ToDecimal(tUpper1.Text) + Convert.ToDecimal(tUpperoff1.Text)
                    UpperTemp1 = Convert.ToDecimal(tUpper1.Text)
                    LowerTemp1 = Convert.ToDecimal(tLower1.Text)
                    Lower_temp_range1 = Convert.ToDecimal(tLower1.Text) - Convert.ToDecimal(tLoweroff1.Text)

                    '--------- if Auto is selected... for channel 1
                    If Settings1.Default.ModeSelect1 = ("Auto") Then
                        ' An empty or unknown mode starts as heat, so the first pass never begins
                        ' in cool mode.
                        If (Not Mode1 = "heat" And Not Mode1 = "cool") Then
                            Mode1 = "heat"
                        End If
                        '----- if above high range and switch to cool mode
                        If CurrentTemp1 > Upper_temp_range1 And Mode1 = "heat" Then
                            Mode1 = "cool"
                            CoolOn1 = True
                            TurnCoolOn()
                            '------ if in the range high and cool and heater off then keep cool on
                        ElseIf CurrentTemp1 > UpperTemp1 Then
                            If Mode1 = "cool" Then
                                CoolOn1 = True
                                TurnCoolOn()
                            Else
                                If HeatOn1 = True Then
                                    TurnHeatOff()
                                    HeatOn1 = False
                                End If
                            End If
                            '----- if temp is in normal range keep heater/cooler running   
                        ElseIf CurrentTemp1 <= UpperTemp1 And CurrentTemp1 >= LowerTemp1 Then
                            If HeatOn1 = True Then
                                Mode1 = "heat"
                            ElseIf CoolOn1 = True Then
                                Mode1 = "cool"
                            End If
                            '------ if lower then stop cool and trigger heat
                        ElseIf CurrentTemp1 < LowerTemp1 And Not (Mode1 = "cool" And CurrentTemp1 < Lower_temp_range1) Then
                            If Mode1 = "heat" Then
                                HeatOn1 = True
                                TurnHeatOn()
                            Else
                                If CoolOn1 = True Then
                                    TurnCoolOff()
                                    CoolOn1 = False
                                End If
                            End If
                            '----- if lower then trigger heater   
                        ElseIf CurrentTemp1 < Lower_temp_range1 Then
                            If Mode1 = "cool" Then
                                Mode1 = "heat"
                                TurnHeatOn()
                                HeatOn1 = True
                            End If
                        End If    'no change if in the lower range and mode is heat - this is to give initiative for hight temp range
                        lMode1.Text = Mode1 & " mode"

                        '---------if Auto is not selected.....for channel 1
                    Else 'that is if auto is not selected
                        ' Mode1 starts empty, so the first pass puts cycle mode into heat and
                        ' applies that state before the band checks run.
                        If (Not Mode1 = "heat" And Not Mode1 = "cool") Then
                            Mode1 = "heat" 'must be heat to start
                            TriggerHeatCool(1, True, False)
                        End If
                        ' Cycle mode sends the output state on every pass, not only on a change,
                        ' so the outputs are re-asserted each time Button3 runs.
                        If CurrentTemp1 <= UpperTemp1 And CurrentTemp1 >= LowerTemp1 Then
                            If Mode1 = "heat" Then 'previously heater was on; keep heater on
                                TriggerHeatCool(1, True, False)
                            Else
                                TriggerHeatCool(1, False, True) 'previously heater was off; keep it off
                            End If
                        End If

                        ' Passing the outer upper limit always forces cool mode, and the cooler
                        ' state is sent whatever the previous mode was.
                        If CurrentTemp1 > UpperTemp1 And CurrentTemp1 > Upper_temp_range1 Then
                            TriggerHeatCool(1, False, True)
                            If Mode1 = "heat" Then
                                Mode1 = "cool" 'system is only here if it was heating before and reached upper range temp
                            End If
                        ElseIf CurrentTemp1 > UpperTemp1 Then    'this is in the high end of normal range
                            If Mode1 = "heat" Then
                                TriggerHeatCool(1, False, False) 'if normal temp and heat mode then both heater and cooler off
                            Else
                                TriggerHeatCool(1, False, True)  'if normal temp and cool mode then cooler must be on
                            End If
                        End If

                        ' Falling below the outer lower limit always forces heat mode. This
                        ' mirrors the upper side.
                        If CurrentTemp1 < LowerTemp1 And CurrentTemp1 < Lower_temp_range1 Then
                            TriggerHeatCool(1, True, False)
                            If Mode1 = "cool" Then
                                Mode1 = "heat"
                            End If
                        ElseIf CurrentTemp1 < LowerTemp1 Then  'heater and cooler are set like previous to heat up or cool down
                            If Mode1 = "cool" Then
                                TriggerHeatCool(1, False, False)
                            Else
                                TriggerHeatCool(1, True, False)
                            End If
                        End If
                        ' Shows "Cycle Mode: heating" or "Cycle Mode: cooling".
                        lMode1.Text = "Cycle Mode: " & Mode1 & "ing"
                    End If
                Else
                    DisplayError("Channel 1 is activated but no valid temperature reading from Channel 1 Sensor B3", 1)
                End If
            End If

            '&----------find lower and upper temp in range for Channel 2 if selected

            If Settings1.Default.Channel2Active = True Then
                If IsNumeric(lblCurrentTemp2.Text) Then
                    Dim CurrentTemp2 As Decimal
                    Dim Upper_temp_range2 As Decimal
                    Dim UpperTemp2 As Decimal
                    Dim LowerTemp2 As Decimal
                    Dim Lower_temp_range2 As Decimal
                    CurrentTemp2 = Convert.ToDecimal(lblCurrentTemp2.Text)   'use lblCurrentText 1,3 or 4 as per above
                    ' In linked mode the band is rebuilt from the master reading on every pass,
                    ' overwriting what the user typed. Example: tolerance 2 and master 22.4 give
                    ' upper 23.4 and lower 21.4, each offset 1, so the outer limits are 24.4 and
                    ' 20.4. Without a master reading the band is left as it stands.
                    If Settings1.Default.ComboRoomEnabled = True And Settings1.Default.Channel1Active And IsNumeric(lblCurrentTemp1.Text) Then 'restrict temp range when linked with master room1
                        tUpperoff2.Text = CStr(Settings1.Default.ComboRoomTolerance / 2)
                        tUpper2.Text = CStr(CurrentTemp1 + (Settings1.Default.ComboRoomTolerance / 2))
                        tLower2.Text = CStr(CurrentTemp1 - (Settings1.Default.ComboRoomTolerance / 2))
                        tLoweroff2.Text = CStr(Settings1.Default.ComboRoomTolerance / 2)
                    End If
                    Upper_temp_range2 = Convert.ToDecimal(tUpper2.Text) + Convert.ToDecimal(tUpperoff2.Text)
                    UpperTemp2 = Convert.ToDecimal(tUpper2.Text)
                    LowerTemp2 = Convert.ToDecimal(tLower2.Text)
                    Lower_temp_range2 = Convert.ToDecimal(tLower2.Text) - Convert.ToDecimal(tLoweroff2.Text)
                    If Settings1.Default.ModeSelect2 = ("Auto") Then
                        If (Not Mode2 = "heat" And Not Mode2 = "cool") Then
                            Mode2 = "heat"
                        End If
                        If CurrentTemp2 > Upper_temp_range2 And Mode2 = "heat" Then
                            Mode2 = "cool"
                            CoolOn2 = True
                            TurnCoolOn2()
                        ElseIf CurrentTemp2 > UpperTemp2 Then
                            If Mode2 = "cool" Then
                                CoolOn2 = True
                                TurnCoolOn2()
                            Else
                                If HeatOn2 = True Then
                                    TurnHeatOff2()
                                    HeatOn2 = False
                                End If
                            End If
                        ElseIf CurrentTemp2 <= UpperTemp2 And CurrentTemp2 >= LowerTemp2 Then
                            If HeatOn2 = True Then
                                Mode2 = "heat"
                            ElseIf CoolOn2 = True Then
                                Mode2 = "cool"
                            End If
                        ElseIf CurrentTemp2 < LowerTemp2 And Not (Mode2 = "cool" And CurrentTemp2 < Lower_temp_range2) Then
                            If Mode2 = "heat" Then
                                HeatOn2 = True
                                TurnHeatOn2()
                            Else
                                If CoolOn2 = True Then
                                    TurnCoolOff2()
                                    CoolOn2 = False
                                End If
                            End If
                        ElseIf CurrentTemp2 < Lower_temp_range2 Then
                            If Mode2 = "cool" Then
                                Mode2 = "heat"
                                TurnHeatOn2()
                                HeatOn2 = True
                            End If
                        End If    'no change if in the lower range and mode is heat - this is to give initiative for hight temp range
                        lMode2.Text = Mode2 & " mode"

                    Else 'that is if auto is not selected
                        If (Not Mode2 = "heat" And Not Mode2 = "cool") Then
                            Mode2 = "heat" 'must be heat to start
                            TriggerHeatCool(2, True, False)
                        End If
                        If CurrentTemp2 <= UpperTemp2 And CurrentTemp2 >= LowerTemp2 Then
                            If Mode2 = "heat" Then 'previously heater was on; keep heater on
                                TriggerHeatCool(2, True, False)
                            Else
                                TriggerHeatCool(2, False, True) 'previously heater was off; keep it off
                            End If
                        End If

                        If CurrentTemp2 > UpperTemp2 And CurrentTemp2 > Upper_temp_range2 Then
                            TriggerHeatCool(2, False, True)
                            If Mode2 = "heat" Then
                                Mode2 = "cool" 'system is only here if it was heating before and reached upper range temp
                            End If
                        ElseIf CurrentTemp2 > UpperTemp2 Then    'this is in the high end of normal range
                            If Mode2 = "heat" Then
                                TriggerHeatCool(2, False, False) 'if normal temp and heat mode then both heater and cooler off
                            Else
                                TriggerHeatCool(2, False, True)  'if normal temp and cool mode then cooler must be on
                            End If
                        End If

                        If CurrentTemp2 < LowerTemp2 And CurrentTemp2 < Lower_temp_range2 Then
                            TriggerHeatCool(2, True, False)
                            If Mode2 = "cool" Then
                                Mode2 = "heat"
                            End If
                        ElseIf CurrentTemp2 < LowerTemp2 Then  'heater and cooler are set like previous to heat up or cool down
                            If Mode2 = "cool" Then
                                TriggerHeatCool(2, False, False)
                            Else
                                TriggerHeatCool(2, True, False)
                            End If
                        End If
                        lMode2.Text = "Cycle Mode: " & Mode2 & "ing"
                    End If
                Else DisplayError("Channel 2 is activated but no valid temperature reading from Channel 2 Sensor B3", 2)
                End If
            End If

            '&----------find lower and upper temp in range for Channel 3 if selected

            If Settings1.Default.Channel3Active = True Then
                If IsNumeric(lblCurrentTemp3.Text) Then
                    Dim CurrentTemp3 As Decimal
                    Dim Upper_temp_range3 As Decimal
                    Dim UpperTemp3 As Decimal
                    Dim LowerTemp3 As Decimal
                    Dim Lower_temp_range3 As Decimal

                    CurrentTemp3 = Convert.ToDecimal(lblCurrentTemp3.Text)   'use lblCurrentText 1,3 or 4 as per above
                    Upper_temp_range3 = Convert.ToDecimal(tUpper3.Text) + Convert.ToDecimal(tUpperoff3.Text)
                    UpperTemp3 = Convert.ToDecimal(tUpper3.Text)
                    LowerTemp3 = Convert.ToDecimal(tLower3.Text)
                    Lower_temp_range3 = Convert.ToDecimal(tLower3.Text) - Convert.ToDecimal(tLoweroff3.Text)
                    If Settings1.Default.ModeSelect3 = ("Auto") Then
                        If (Not Mode3 = "heat" And Not Mode3 = "cool") Then
                            Mode3 = "heat"
                        End If
                        If CurrentTemp3 > Upper_temp_range3 And Mode3 = "heat" Then
                            Mode3 = "cool"
                            CoolOn3 = True
                            TurnCoolOn3()
                        ElseIf CurrentTemp3 > UpperTemp3 Then
                            If Mode3 = "cool" Then
                                CoolOn3 = True
                                TurnCoolOn3()
                            Else
                                If HeatOn3 = True Then
                                    TurnHeatOff3()
                                    HeatOn3 = False
                                End If
                            End If
                        ElseIf CurrentTemp3 <= UpperTemp3 And CurrentTemp3 >= LowerTemp3 Then
                            If HeatOn3 = True Then
                                Mode3 = "heat"
                            ElseIf CoolOn3 = True Then
                                Mode3 = "cool"
                            End If
                        ElseIf CurrentTemp3 < LowerTemp3 And Not (Mode3 = "cool" And CurrentTemp3 < Lower_temp_range3) Then
                            If Mode3 = "heat" Then
                                HeatOn3 = True
                                TurnHeatOn3()
                            Else
                                If CoolOn3 = True Then
                                    TurnCoolOff3()
                                    CoolOn3 = False
                                End If
                            End If
                        ElseIf CurrentTemp3 < Lower_temp_range3 Then
                            If Mode3 = "cool" Then
                                Mode3 = "heat"
                                TurnHeatOn3()
                                HeatOn3 = True
                            End If
                        End If    'no change if in the lower range and mode is heat - this is to give initiative for hight temp range
                        lMode3.Text = Mode3 & " mode"

                    Else 'that is if auto is not selected
                        If (Not Mode3 = "heat" And Not Mode3 = "cool") Then
                            Mode3 = "heat" 'must be heat to start
                            TriggerHeatCool(3, True, False)
                        End If
                        If CurrentTemp3 <= UpperTemp3 And CurrentTemp3 >= LowerTemp3 Then
                            If Mode3 = "heat" Then 'previously heater was on; keep heater on
                                TriggerHeatCool(3, True, False)
                            Else
                                TriggerHeatCool(3, False, True) 'previously heater was off; keep it off
                            End If
                        End If

                        If CurrentTemp3 > UpperTemp3 And CurrentTemp3 > Upper_temp_range3 Then
                            TriggerHeatCool(3, False, True)
                            If Mode3 = "heat" Then
                                Mode3 = "cool" 'system is only here if it was heating before and reached upper range temp
                            End If
                        ElseIf CurrentTemp3 > UpperTemp3 Then    'this is in the high end of normal range
                            If Mode3 = "heat" Then
                                TriggerHeatCool(3, False, False) 'if normal temp and heat mode then both heater and cooler off
                            Else
                                TriggerHeatCool(3, False, True)  'if normal temp and cool mode then cooler must be on
                            End If
                        End If

                        If CurrentTemp3 < LowerTemp3 And CurrentTemp3 < Lower_temp_range3 Then
                            TriggerHeatCool(3, True, False)
                            If Mode3 = "cool" Then
                                Mode3 = "heat"
                            End If
                        ElseIf CurrentTemp3 < LowerTemp3 Then  'heater and cooler are set like previous to heat up or cool down
                            If Mode3 = "cool" Then
                                TriggerHeatCool(3, False, False)
                            Else
                                TriggerHeatCool(3, True, False)
                            End If
                        End If
                        lMode3.Text = "Cycle Mode: " & Mode3 & "ing"
                    End If
                Else
                    DisplayError("Channel 3 is activated but no valid temperature reading from Channel 3 Sensor B3", 3)
                End If
            End If

            '&----------find lower and upper temp in range for Channel 4 if selected
            Dim ShownMode4 As String
            If Settings1.Default.FourPlugControll = True Then
                If IsNumeric(lblCurrentTemp4.Text) Then
                    Dim CurrentTemp4 As Decimal
                    Dim Upper_temp_range4 As Decimal
                    Dim UpperTemp4 As Decimal
                    Dim LowerTemp4 As Decimal
                    Dim Lower_temp_range4 As Decimal
                    CurrentTemp4 = Convert.ToDecimal(lblCurrentTemp4.Text)   'use lblCurrentText 1,3 or 4 as per above
                    ' Channel 4 always follows the master reading, whether or not ComboRoomEnabled
                    ' is set. It uses the same half-tolerance band as a linked channel 2, and keeps
                    ' its band while there is no master reading.
                    If Settings1.Default.Channel1Active And IsNumeric(lblCurrentTemp1.Text) Then
                        tUpperoff4.Text = CStr(Settings1.Default.ComboRoomTolerance / 2)
                        tUpper4.Text = CStr(CurrentTemp1 + (Settings1.Default.ComboRoomTolerance / 2))
                        tLower4.Text = CStr(CurrentTemp1 - (Settings1.Default.ComboRoomTolerance / 2))
                        tLoweroff4.Text = CStr(Settings1.Default.ComboRoomTolerance / 2)
                    End If
                    Upper_temp_range4 = Convert.ToDecimal(tUpper4.Text) + Convert.ToDecimal(tUpperoff4.Text)
                    UpperTemp4 = Convert.ToDecimal(tUpper4.Text)
                    LowerTemp4 = Convert.ToDecimal(tLower4.Text)
                    Lower_temp_range4 = Convert.ToDecimal(tLower4.Text) - Convert.ToDecimal(tLoweroff4.Text)
                    If (Not Mode4 = "heat" And Not Mode4 = "cool") Then
                        Mode4 = "heat"
                    End If
                    ' Channel 4 has auto logic only and no cycle branch. Its cool mode only sets
                    ' CoolOn4; no cooler output is switched for this channel.
                    If CurrentTemp4 > Upper_temp_range4 And Mode4 = "heat" Then
                        Mode4 = "cool"
                        CoolOn4 = True
                    ElseIf CurrentTemp4 > UpperTemp4 Then
                        If Mode4 = "cool" Then
                            CoolOn4 = True
                        Else
                            If HeatOn4 = True Then
                                TurnHeatOff4()
                                HeatOn4 = False
                            End If
                        End If
                    ElseIf CurrentTemp4 <= UpperTemp4 And CurrentTemp4 >= LowerTemp4 Then
                        If HeatOn4 = True Then
                            Mode4 = "heat"
                        ElseIf CoolOn4 = True Then
                            Mode4 = "cool"
                        End If
                    ElseIf CurrentTemp4 < LowerTemp4 And Not (Mode4 = "cool" And CurrentTemp4 < Lower_temp_range4) Then
                        If Mode4 = "heat" Then
                            HeatOn4 = True
                            TurnHeatOn4()
                        Else
                            If CoolOn4 = True Then
                                CoolOn4 = False
                            End If
                        End If
                    ElseIf CurrentTemp4 < Lower_temp_range4 Then
                        If Mode4 = "cool" Then
                            Mode4 = "heat"
                            TurnHeatOn4()
                            HeatOn4 = True
                        End If
                    End If    'no change if in the lower range and mode is heat - this is to give initiative for hight temp range
                    ShownMode4 = Mode4
                    If ShownMode4 = "cool" Then ShownMode4 = "standby"
                    lMode4.Text = ShownMode4 & " mode"
                Else DisplayError("Channel Heat 2 is activated but no valid temperature reading from Channel Heat 2 Sensor B3", 4)
                End If
            End If


            ' set up recording interval
            Timer1.Interval = 1000  '1000 milliseconds = 1 second
            ' Example: a recording interval of 15 minutes gives 900 seconds. Both counters start
            ' from the full interval on each run of this routine.
            TimerSeconds = Settings1.Default.RecordingInterval * 60  '60 seconds per minute - convert minutes to seconds
            TimerCountdown = Settings1.Default.RecordingInterval * 60
            Timer1.Enabled = True

            '& -- setup further polling if required
            If Settings1.Default.PollTimerEnabled = True Then
                ' Example: a poll frequency of 5 minutes gives 300000 ms. A value of zero or less
                ' is rejected by the timer and ends up in Error Code 6.
                TimerPoll.Interval = Settings1.Default.PollFrequency_m * 60000   ' milliseconds in a minute
                TimerPoll.Enabled = True
            End If

            ' Simple version to restart mist pump if required
            If Settings1.Default.Channel1Active = True AndAlso rbMistCycle1.Checked = True Then
                ' The off time is multiplied by 6, for example 5 gives 30. Empty or non-numeric
                ' text throws here and is reported as Error Code 6.
                MistTick1 = CDbl(tMistOff1.Text) * 6   'every mist tick is ten seconds. but check every 1.67 seconds
            End If
            If Settings1.Default.Channel2Active = True AndAlso rbMistCycle2.Checked = True Then
                MistTick2 = CDbl(tMistOff2.Text) * 6   'every mist tick is ten seconds. but check every 1.67 seconds
            End If
            If Settings1.Default.Channel3Active = True AndAlso rbMistCycle3.Checked = True Then
                MistTick3 = CDbl(tMistOff3.Text) * 6   'every mist tick is ten seconds. but check every 1.67 seconds
            End If

            ' Calling the handler directly runs the first mist check now instead of after the
            ' first timer interval. Sender and e are passed as Nothing.
            TimerMist_Tick(Nothing, Nothing)
            TimerMist.Enabled = True
            ' The buttons swap and IsRecording is saved only when every step above succeeded.
            ' After an error, Button3 stays visible so the start can be retried.
            Button3.Visible = False
            Button4.Visible = True

            Settings1.Default.IsRecording = True
            Settings1.Default.Save()

            tboxMessage.Text &= "Msg 6: Controlling executed successfully" & vbCrLf
            tboxMessage2.Text = "Msg 6: Controlling executed successfully"


        Catch ex As Exception

            tboxMessage.Text &= "Error Code 6: " & ex.Message & vbCrLf
            tboxMessage2.Text = "Error Code 6: " & ex.Message

        End Try

    End Sub


#End Region

#Region "button4"
    ''' <summary>
    ''' Stops recording only. TimerMist and TimerPoll keep their enabled state, and no heater or
    ''' cooler is switched off here.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Timer1.Enabled = False
        Button3.Visible = True
        Button4.Visible = False
        Settings1.Default.IsRecording = False
        Settings1.Default.Save()
        Button3.Visible = True
        Button4.Visible = False
    End Sub
#End Region

End Class
