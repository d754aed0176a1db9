' Runs the periodic reading-and-control pass for up to four temperature channels and raises email
' alerts when readings leave their configured limits. Timer1_Tick counts TimerCountdown down one
' step per tick. When it reaches zero, it polls sensors, resets the countdown and calls
' RecordReadings, then handles channels 1, 2, 3 and 4 in that order, comparing each channel's
' temperature label with bounds from its text boxes and switching heat and cool outputs. Channels
' 2 and 4 can take their bounds from channel 1's reading, so channel 1 must be processed first.
' Mode, output and alert flags live in form fields and carry hysteresis from one reading to the
' next. CheckEmail gets channels 1 to 3's values and uses per-quantity latches so each excursion
' produces one message.
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports IBM.Data.DB2
Imports System.Security.Permissions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Between readings this only decrements TimerCountdown; on the tick where the countdown is
    ''' zero it runs the full reading and control pass instead. Because that tick resets the
    ''' countdown rather than decrementing it, readings are RecordingInterval*60 + 1 ticks apart,
    ''' counting only this method's changes. With an interval of 5 the countdown is set to 300,
    ''' counts down to 0 over the next 300 ticks, and the reading fires on the 301st.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Timer1 counts down the number of seconds until the settings.recording interval has reached whereby it triggers the readings record
        Dim minutes As Integer = Math.Floor(TimerCountdown / 60) 'find number of minutes 
        Dim seconds As Integer = TimerCountdown - (minutes * 60) 'find number of seconds left
        ' Alternates the label background between wheat and a pale blue-grey on each tick, so the
        ' countdown visibly blinks while the timer runs.
        If labCountdown.BackColor = Color.Wheat Then
            labCountdown.BackColor = Color.FromArgb(231, 234, 241)
        Else
            labCountdown.BackColor = Color.Wheat
        End If


        ' Under one minute the minutes part is dropped, so a countdown of 45 shows as "Next
        ' reading in: 45 seconds".
        If minutes > 0 Then
            labCountdown.Text = "Next reading in: " & minutes.ToString & " minutes " & seconds.ToString & " seconds"
        Else
            labCountdown.Text = "Next reading in: " & seconds.ToString & " seconds"
        End If

        ' The whole reading pass sits in one Try block. Any exception, for example a bound text
        ' box that is not a number, stops the remaining channels and the email check for this
        ' reading and is logged as Error Code 7.
        If TimerCountdown = 0 Then
            Try
                ' Per-channel values handed to CheckEmail. They stay 0, and the matching Ch1ON to
                ' Ch3ON flag stays False, for any channel that is inactive or lacks a numeric
                ' reading; CheckEmail only evaluates channels whose flag is True.
                Dim EmailTemp1 As Decimal = 0
                Dim EmailTemp2 As Decimal = 0
                Dim EmailTemp3 As Decimal = 0
                Dim CtrlHumidity1 As Decimal = 0
                Dim CtrlHumidity2 As Decimal = 0
                Dim CtrlHumidity3 As Decimal = 0
                ' Ch1ON also decides whether channel 2 (in combo-room mode) and channel 4 copy
                ' their bounds from channel 1 later in this pass.
                Dim Ch1ON As Boolean = False
                Dim Ch2ON As Boolean = False
                Dim Ch3ON As Boolean = False
                Dim CtrlTemp1 As Decimal 'temp controll thats driving if heat is reached
                Dim CtrlTemp2 As Decimal 'temp controll thats driving if heat is reached
                Dim CtrlTemp3 As Decimal 'temp controll thats driving if heat is reached

                'Poles sensors first, does not executed if running in polling mode
                If TimerPoll.Enabled = False Then

                    ' Only channels switched on in settings are polled. The control code below
                    ' reads temperatures and humidities solely from the lblCurrentTemp and
                    ' lblCurrentHumidity labels, so in polling mode it works from whatever those
                    ' labels last held.
                    If Settings1.Default.Channel1Active Then
                        poleSensor1()
                    End If


                    If Settings1.Default.Channel2Active Then
                        poleSensor2()
                    End If

                    If Settings1.Default.Channel3Active Then
                        poleSensor3()
                    End If

                    ' Channel 4 has no ChannelActive setting of its own; it is polled and
                    ' controlled whenever FourPlugControll is set.
                    If Settings1.Default.FourPlugControll Then
                        poleSensor4()
                    End If

                End If

                ' tboxMessage keeps a growing log by appending, while tboxMessage2 is overwritten
                ' and only ever shows the latest message.
                tboxMessage.Text &= "Last recording: " & DateTime.Now & vbNewLine
                tboxMessage2.Text = "Last recording: " & DateTime.Now

                ' The countdown is reset after polling but before recording and control. If a
                ' poleSensor call throws, TimerCountdown is still 0 and the next tick retries the
                ' whole pass; if anything later throws, the next attempt waits a full interval.
                TimerCountdown = Settings1.Default.RecordingInterval * 60 ' Reset the timer countdown value
                ' RecordReadings runs before any outputs are switched and before channels 2 and 4
                ' have their bounds recomputed in this pass.
                RecordReadings()
                If Settings1.Default.Channel1Active Then
                    ' IsNumeric guards only the temperature label. The humidity label and the four
                    ' bound text boxes are converted without a check, so a non-numeric value in
                    ' any of them throws and ends the pass.
                    If IsNumeric(lblCurrentTemp1.Text) Then
                        CtrlTemp1 = Convert.ToDecimal(lblCurrentTemp1.Text) 'the value to which the temp is being controlled by
                        ' The four thresholds form a hysteresis band: Tupper and Tlower are the
                        ' working limits, and the offsets widen them to TupperMax and TlowerMin,
                        ' where the mode itself flips. With tUpper1 25, tUpperoff1 2, tLower1 20
                        ' and tLoweroff1 2, the band is 20 to 25, cooling takes over above 27 and
                        ' heating takes over below 18.
                        Dim TupperMax, Tupper, Tlower, TlowerMin As Decimal
                        TupperMax = Convert.ToDecimal(tUpper1.Text) + Convert.ToDecimal(tUpperoff1.Text)
                        Tupper = Convert.ToDecimal(tUpper1.Text)
                        Tlower = Convert.ToDecimal(tLower1.Text)
                        TlowerMin = Convert.ToDecimal(tLower1.Text) - Convert.ToDecimal(tLoweroff1.Text)

                        ' Any ModeSelect1 value other than exactly "Auto" is handled as cycle
                        ' mode.
                        If Settings1.Default.ModeSelect1 = "Auto" Then

                            ' Any Mode1 value other than heat or cool is replaced with heat before
                            ' the band checks, so Auto control starts out heating.
                            If Mode1 <> "heat" And Mode1 <> "cool" Then
                                Mode1 = "heat"
                            End If

                            ' The ElseIf chain is evaluated top down, so only the first matching
                            ' range acts. With the example band, 28 in heat mode flips the mode to
                            ' cool and starts cooling, 26 in cool mode keeps cooling on, and 26 in
                            ' heat mode switches heating off if HeatOn1 is set while the mode
                            ' stays heat.
                            If CtrlTemp1 > TupperMax And Mode1 = "heat" Then
                                Mode1 = "cool"
                                CoolOn1 = True
                                TurnCoolOn()
                            ElseIf CtrlTemp1 > Tupper Then
                                If Mode1 = "cool" Then
                                    CoolOn1 = True
                                    TurnCoolOn()
                                Else
                                    If HeatOn1 = True Then
                                        TurnHeatOff()
                                        HeatOn1 = False
                                    End If
                                End If
                            ElseIf CtrlTemp1 <= Tupper And CtrlTemp1 >= Tlower Then
                                ' Inside the band nothing is switched, so whichever output was
                                ' already running keeps running until the opposite limit is
                                ' crossed. The mode is only resynced to the active output, with
                                ' heat winning if both flags are set; at 22, cooling that started
                                ' above 25 keeps running.
                                If HeatOn1 = True Then
                                    Mode1 = "heat"
                                ElseIf CoolOn1 = True Then
                                    Mode1 = "cool"
                                End If

                            ElseIf CtrlTemp1 < TlowerMin And Mode1 = "cool" Then 'failsafe catch, just in case temp drops below the new lower bound
                                ' Cool mode with a reading below TlowerMin flips to heat; at 17 in
                                ' the example the mode becomes heat and heating starts.
                                Mode1 = "heat"
                                TurnHeatOn()
                                HeatOn1 = True
                            ElseIf CtrlTemp1 < Tlower Then
                                ' Between TlowerMin and Tlower the result depends on mode. Heat
                                ' mode turns heating on, while cool mode only turns cooling off
                                ' (at 19 after cooling from above) and stays in cool mode until a
                                ' reading drops under TlowerMin.
                                If Mode1 = "heat" Then
                                    HeatOn1 = True
                                    TurnHeatOn()
                                ElseIf CoolOn1 = True Then
                                    TurnCoolOff()
                                    CoolOn1 = False
                                End If
                            End If
                            ' Shows the Auto state as "heat mode" or "cool mode".
                            lMode1.Text = Mode1 & " mode"
                        Else ' this is a cyclemode
                            'Setup cycle mode start up here
                            If Mode1 <> "heat" And Mode1 <> "cool" Then
                                ' Cycle mode drives outputs through TriggerHeatCool with the
                                ' channel number and two flags: True in the second argument for
                                ' heating states and True in the third for cooling states, with
                                ' (1, False, False) as the all-off call. On the reading where the
                                ' mode is first set here, the range checks below can call
                                ' TriggerHeatCool a second time.
                                Mode1 = "heat"
                                TriggerHeatCool(1, True, False) 'This is the first cycle
                            End If

                            'run above code to check for transition between cycles
                            If CtrlTemp1 <= Tupper And CtrlTemp1 >= Tlower Then
                                If Mode1 = "heat" Then
                                    TriggerHeatCool(1, True, False) 'To start a new slice within a cycle
                                Else
                                    TriggerHeatCool(1, False, True)
                                End If
                            End If

                            ' Above TupperMax cooling is requested and heat mode flips to cool.
                            ' With the example band, 28 gives (1, False, True) and mode cool; at
                            ' 26, heat mode gets the all-off call while cool mode keeps requesting
                            ' cooling.
                            If CtrlTemp1 > Tupper And CtrlTemp1 > TupperMax Then
                                TriggerHeatCool(1, False, True)
                                If Mode1 = "heat" Then 'Change operating mode
                                    Mode1 = "cool"
                                End If
                            ElseIf CtrlTemp1 > Tupper Then
                                If Mode1 = "heat" Then
                                    TriggerHeatCool(1, False, False) 'Force everything to off
                                Else
                                    TriggerHeatCool(1, False, True)
                                End If
                            End If

                            ' Mirrors the upper checks: below TlowerMin heating is requested and
                            ' cool mode flips to heat, while between TlowerMin and Tlower cool
                            ' mode gets the all-off call and heat mode keeps heating. At 19 in
                            ' cool mode, everything is requested off until a reading falls below
                            ' 18.
                            If CtrlTemp1 < Tlower And CtrlTemp1 < TlowerMin Then
                                TriggerHeatCool(1, True, False)
                                If Mode1 = "cool" Then 'Change operating mode
                                    Mode1 = "heat"
                                End If
                            ElseIf CtrlTemp1 < Tlower Then
                                If Mode1 = "cool" Then
                                    TriggerHeatCool(1, False, False) 'Force everything to off 'allow only PWM vents to stay open
                                Else
                                    TriggerHeatCool(1, True, False)
                                End If
                            End If
                            ' Cycle mode never updates HeatOn1 or CoolOn1; the label reads "Cycle
                            ' Mode: heating" or "Cycle Mode: cooling".
                            lMode1.Text = "Cycle Mode: " & Mode1 & "ing"


                        End If
                        ' Ch1ON is set only after the channel's control ran without throwing. The
                        ' humidity conversion just after it still throws if that label is not
                        ' numeric, which ends the pass before channel 2.
                        Ch1ON = True
                        EmailTemp1 = CtrlTemp1
                        CtrlHumidity1 = Convert.ToDecimal(lblCurrentHumidity1.Text)
                    Else
                        ' A non-numeric temperature skips this channel, leaves Ch1ON False and
                        ' lets the remaining channels continue; DisplayError receives the channel
                        ' number as its second argument.
                        DisplayError("Channel 1 is activated but no valid temperature reading from Channel 1 Sensor", 1)
                    End If
                End If
                '-----------------------------

                If Settings1.Default.Channel2Active Then
                    ' Channel 2 uses the same Auto and cycle logic as channel 1, with its own
                    ' fields, its own numbered Turn routines and channel number 2. Only the
                    ' optional combo-room bound update below differs.
                    If IsNumeric(lblCurrentTemp2.Text) Then
                        CtrlTemp2 = Convert.ToDecimal(lblCurrentTemp2.Text)

                        ' THIS WHOLE FUNCTIONAL BLOCK FOR DETERMINING THE TCONTROL IS DIFFERENT BASED ON THE OPERATING MODE, THIS FORCES A RECALCULATION OF THE OPERATING POINTS, ESSENTIALY IGNORING WHATT THE USER HAS SET.
                        If Settings1.Default.ComboRoomEnabled = True And Settings1.Default.FourPlugControll = False And Ch1ON Then
                            ' Combo room: channel 2's bounds are recomputed from channel 1's
                            ' reading on every reading, overwriting what the user typed. With a
                            ' tolerance of 4 and channel 1 at 20, tUpper2 becomes 22 and tLower2
                            ' 18, both offsets become 2, so TupperMax is 24 and TlowerMin 16. This
                            ' depends on channel 1 being handled earlier in this tick. If channel
                            ' 1 is inactive or its reading is not numeric, the band is left as it
                            ' stands.
                            tUpperoff2.Text = Settings1.Default.ComboRoomTolerance / 2
                            tUpper2.Text = CtrlTemp1 + (Settings1.Default.ComboRoomTolerance / 2)
                            tLower2.Text = CtrlTemp1 - (Settings1.Default.ComboRoomTolerance / 2)
                            tLoweroff2.Text = Settings1.Default.ComboRoomTolerance / 2
                        End If
                        ' Bounds are read after the combo-room block, so any values it just wrote
                        ' are the ones used, and the text boxes show the derived bounds as well.
                        Dim TupperMax, Tupper, Tlower, TlowerMin As Decimal
                        TupperMax = Convert.ToDecimal(tUpper2.Text) + Convert.ToDecimal(tUpperoff2.Text)
                        Tupper = Convert.ToDecimal(tUpper2.Text)
                        Tlower = Convert.ToDecimal(tLower2.Text)
                        TlowerMin = Convert.ToDecimal(tLower2.Text) - Convert.ToDecimal(tLoweroff2.Text)

                        ' Auto mode here follows channel 1's rules step for step; the worked band
                        ' example there applies unchanged.
                        If Settings1.Default.ModeSelect2 = "Auto" Then

                            If Mode2 <> "heat" And Mode2 <> "cool" Then
                                Mode2 = "heat"
                            End If

                            If CtrlTemp2 > TupperMax And Mode2 = "heat" Then
                                Mode2 = "cool"
                                CoolOn2 = True
                                TurnCoolOn2()
                            ElseIf CtrlTemp2 > Tupper Then
                                If Mode2 = "cool" Then
                                    CoolOn2 = True
                                    TurnCoolOn2()
                                Else
                                    If HeatOn2 = True Then
                                        TurnHeatOff2()
                                        HeatOn2 = False
                                    End If
                                End If
                            ElseIf CtrlTemp2 <= Tupper And CtrlTemp2 >= Tlower Then
                                If HeatOn2 = True Then
                                    Mode2 = "heat"
                                ElseIf CoolOn2 = True Then
                                    Mode2 = "cool"
                                End If

                            ElseIf CtrlTemp2 < TlowerMin And Mode2 = "cool" Then 'failsafe catch, just in case temp drops below the new lower bound
                                Mode2 = "heat"
                                TurnHeatOn2()
                                HeatOn2 = True
                            ElseIf CtrlTemp2 < Tlower Then
                                If Mode2 = "heat" Then
                                    HeatOn2 = True
                                    TurnHeatOn2()
                                ElseIf CoolOn2 = True Then
                                    TurnCoolOff2()
                                    CoolOn2 = False
                                End If
                            End If
                            lMode2.Text = Mode2 & " mode"
                        Else ' this is a cyclemode
                            'Setup cycle mode start up here
                            If Mode2 <> "heat" And Mode2 <> "cool" Then
                                Mode2 = "heat"
                                TriggerHeatCool(2, True, False) 'This is the first cycle
                            End If

                            'run above code to check for transition between cycles
                            If CtrlTemp2 <= Tupper And CtrlTemp2 >= Tlower Then
                                If Mode2 = "heat" Then
                                    TriggerHeatCool(2, True, False) 'To start a new slice within a cycle
                                Else
                                    TriggerHeatCool(2, False, True)
                                End If
                            End If

                            If CtrlTemp2 > Tupper And CtrlTemp2 > TupperMax Then
                                TriggerHeatCool(2, False, True)
                                If Mode2 = "heat" Then 'Change operating mode
                                    Mode2 = "cool"
                                End If
                            ElseIf CtrlTemp2 > Tupper Then
                                If Mode2 = "heat" Then
                                    TriggerHeatCool(2, False, False) 'Force everything to off
                                Else
                                    TriggerHeatCool(2, False, True)
                                End If
                            End If

                            If CtrlTemp2 < Tlower And CtrlTemp2 < TlowerMin Then
                                TriggerHeatCool(2, True, False)
                                If Mode2 = "cool" Then 'Change operating mode
                                    Mode2 = "heat"
                                End If
                            ElseIf CtrlTemp2 < Tlower Then
                                If Mode2 = "cool" Then
                                    TriggerHeatCool(2, False, False) 'Force everything to off 'allow only PWM vents to stay open
                                Else
                                    TriggerHeatCool(2, True, False)
                                End If
                            End If
                            lMode2.Text = "Cycle Mode: " & Mode2 & "ing"


                        End If
                        ' As for channel 1, EmailTemp2 and CtrlHumidity2 are filled only when
                        ' channel 2 had a numeric reading and its control completed.
                        Ch2ON = True
                        EmailTemp2 = CtrlTemp2
                        CtrlHumidity2 = Convert.ToDecimal(lblCurrentHumidity2.Text)
                    Else
                        DisplayError("Channel 2 is activated but no valid temperature reading from Channel 2 Sensor", 2)
                    End If
                End If
                '-----------------------------
                If Settings1.Default.Channel3Active Then
                    ' Channel 3 has no combo-room option: its bounds always come from its own text
                    ' boxes, and its Auto and cycle logic match channel 1's.
                    If IsNumeric(lblCurrentTemp3.Text) Then

                        CtrlTemp3 = Convert.ToDecimal(lblCurrentTemp3.Text)
                        Dim TupperMax, Tupper, Tlower, TlowerMin As Decimal
                        TupperMax = Convert.ToDecimal(tUpper3.Text) + Convert.ToDecimal(tUpperoff3.Text)
                        Tupper = Convert.ToDecimal(tUpper3.Text)
                        Tlower = Convert.ToDecimal(tLower3.Text)
                        TlowerMin = Convert.ToDecimal(tLower3.Text) - Convert.ToDecimal(tLoweroff3.Text)
                        If Settings1.Default.ModeSelect3 = "Auto" Then

                            If Mode3 <> "heat" And Mode3 <> "cool" Then
                                Mode3 = "heat"
                            End If

                            If CtrlTemp3 > TupperMax And Mode3 = "heat" Then
                                Mode3 = "cool"
                                CoolOn3 = True
                                TurnCoolOn3()
                            ElseIf CtrlTemp3 > Tupper Then
                                If Mode3 = "cool" Then
                                    CoolOn3 = True
                                    TurnCoolOn3()
                                Else
                                    If HeatOn3 = True Then
                                        TurnHeatOff3()
                                        HeatOn3 = False
                                    End If
                                End If
                            ElseIf CtrlTemp3 <= Tupper And CtrlTemp3 >= Tlower Then
                                If HeatOn3 = True Then
                                    Mode3 = "heat"
                                ElseIf CoolOn3 = True Then
                                    Mode3 = "cool"
                                End If

                            ElseIf CtrlTemp3 < TlowerMin And Mode3 = "cool" Then 'failsafe catch, just in case temp drops below the new lower bound
                                Mode3 = "heat"
                                TurnHeatOn3()
                                HeatOn3 = True
                            ElseIf CtrlTemp3 < Tlower Then
                                If Mode3 = "heat" Then
                                    HeatOn3 = True
                                    TurnHeatOn3()
                                ElseIf CoolOn3 = True Then
                                    TurnCoolOff3()
                                    CoolOn3 = False
                                End If
                            End If
                            lMode3.Text = Mode3 & " mode"
                        Else ' this is a cyclemode
                            'Setup cycle mode start up here
                            If Mode3 <> "heat" And Mode3 <> "cool" Then
                                Mode3 = "heat"
                                TriggerHeatCool(3, True, False) 'This is the first cycle
                            End If

                            'run above code to check for transition between cycles
                            If CtrlTemp3 <= Tupper And CtrlTemp3 >= Tlower Then
                                If Mode3 = "heat" Then
                                    TriggerHeatCool(3, True, False) 'To start a new slice within a cycle
                                Else
                                    TriggerHeatCool(3, False, True)
                                End If
                            End If

                            If CtrlTemp3 > Tupper And CtrlTemp3 > TupperMax Then
                                TriggerHeatCool(3, False, True)
                                If Mode3 = "heat" Then 'Change operating mode
                                    Mode3 = "cool"
                                End If
                            ElseIf CtrlTemp3 > Tupper Then
                                If Mode3 = "heat" Then
                                    TriggerHeatCool(3, False, False) 'Force everything to off
                                Else
                                    TriggerHeatCool(3, False, True)
                                End If
                            End If

                            If CtrlTemp3 < Tlower And CtrlTemp3 < TlowerMin Then
                                TriggerHeatCool(3, True, False)
                                If Mode3 = "cool" Then 'Change operating mode
                                    Mode3 = "heat"
                                End If
                            ElseIf CtrlTemp3 < Tlower Then
                                If Mode3 = "cool" Then
                                    TriggerHeatCool(3, False, False) 'Force everything to off 'allow only PWM vents to stay open
                                Else
                                    TriggerHeatCool(3, True, False)
                                End If
                            End If
                            lMode3.Text = "Cycle Mode: " & Mode3 & "ing"


                        End If
                        Ch3ON = True
                        EmailTemp3 = CtrlTemp3
                        CtrlHumidity3 = Convert.ToDecimal(lblCurrentHumidity3.Text)

                    Else
                        DisplayError("Channel 3 is activated but no valid temperature reading from Channel 3 Sensor", 3)
                    End If

                End If

                ' Email checks run after channels 1 to 3 and before channel 4. A failure in
                ' channel 4 cannot stop an alert, while an exception in an earlier channel skips
                ' the email check for this reading.
                If Settings1.Default.EmailActive Then
                    CheckEmail(Ch1ON, EmailTemp1, CtrlHumidity1, Ch2ON, EmailTemp2, CtrlHumidity2, Ch3ON, EmailTemp3, CtrlHumidity3)
                End If

                If Settings1.Default.FourPlugControll = True Then

                    ' Channel 4 is controlled only when its temperature label is numeric; its
                    ' error message calls it "Channel Heat 2".
                    If IsNumeric(lblCurrentTemp4.Text) Then

                        'Change the upper and lower bounds for operation
                        Dim PlugInTemp As Decimal
                        PlugInTemp = Convert.ToDecimal(lblCurrentTemp4.Text)
                        ' Channel 4 always follows channel 1 in the same way, whether or not
                        ' ComboRoomEnabled is set, using the same half-tolerance arithmetic as
                        ' channel 2. It has no cycle mode and ignores any user-entered bounds.
                        ' Without a channel 1 reading it keeps its band.
                        If Ch1ON Then
                            tUpperoff4.Text = Settings1.Default.ComboRoomTolerance / 2
                            tUpper4.Text = CtrlTemp1 + (Settings1.Default.ComboRoomTolerance / 2)
                            tLower4.Text = CtrlTemp1 - (Settings1.Default.ComboRoomTolerance / 2)
                            tLoweroff4.Text = Settings1.Default.ComboRoomTolerance / 2
                        End If

                        Dim TupperMax, Tupper, Tlower, TlowerMin As Decimal
                        TupperMax = Convert.ToDecimal(tUpper4.Text) + Convert.ToDecimal(tUpperoff4.Text)
                        Tupper = Convert.ToDecimal(tUpper4.Text)
                        Tlower = Convert.ToDecimal(tLower4.Text)
                        TlowerMin = Convert.ToDecimal(tLower4.Text) - Convert.ToDecimal(tLoweroff4.Text)

                        ' Channel 4 follows the Auto rules only and never calls a cooling routine.
                        ' CoolOn4 is just a flag, so in cool mode no heating is switched on until
                        ' a reading drops below TlowerMin.
                        If Mode4 <> "heat" And Mode4 <> "cool" Then
                            Mode4 = "heat"
                        End If

                        ' Traced with channel 1 at 20 and a tolerance of 4 (band 18 to 22, flips
                        ' at 24 and 16): 25 in heat mode sets cool mode, 23 in heat mode turns
                        ' heating off if it was on, 17 in cool mode only clears CoolOn4, and 15 in
                        ' cool mode flips back to heat and starts heating.
                        If PlugInTemp > TupperMax And Mode4 = "heat" Then
                            Mode4 = "cool"
                            CoolOn4 = True
                        ElseIf PlugInTemp > Tupper Then
                            If Mode4 = "cool" Then
                                CoolOn4 = True
                            Else
                                If HeatOn4 = True Then
                                    TurnHeatOff4()
                                    HeatOn4 = False
                                End If
                            End If
                        ElseIf PlugInTemp <= Tupper And PlugInTemp >= Tlower Then
                            If HeatOn4 = True Then
                                Mode4 = "heat"
                            ElseIf CoolOn4 = True Then
                                Mode4 = "cool"
                            End If

                        ElseIf PlugInTemp < TlowerMin And Mode4 = "cool" Then 'failsafe catch, just in case temp drops below the new lower bound
                            Mode4 = "heat"
                            TurnHeatOn4()
                            HeatOn4 = True
                        ElseIf PlugInTemp < Tlower Then
                            If Mode4 = "heat" Then
                                HeatOn4 = True
                                TurnHeatOn4()
                            ElseIf CoolOn4 = True Then

                                CoolOn4 = False
                            End If
                        End If
                        ' The label shows cool mode as "standby" because no cooling routine is
                        ' called for this channel; Mode4 itself keeps the value cool.
                        Dim ShownMode4 As String = Mode4
                        If ShownMode4 = "cool" Then
                            ShownMode4 = "standby"
                        End If
                        lMode4.Text = ShownMode4 & " mode"

                    Else
                        DisplayError("Channel Heat 2 is activated but no valid temperature reading from Channel Heat 2 Sensor", 4)
                    End If

                End If

                ' This success message is written even when channels were skipped for non-numeric
                ' readings, since those only call DisplayError.
                tboxMessage.Text &= "Msg 7: Controlling executed successfully" & vbNewLine
                tboxMessage2.Text = "Msg 7: Controlling executed successfully"
            Catch ex As Exception
                ' Only the exception message is logged. Outputs and mode fields changed before the
                ' failure stay as they are until the next reading.
                tboxMessage.Text &= "Error Code 7: " & ex.Message & vbNewLine
                tboxMessage2.Text = "Error Code 7: " & ex.Message
            End Try


        Else ' This is executed every second

            ' Decrements only while the countdown is not zero. A RecordingInterval of 0 resets it
            ' to 0, so a reading would run on every tick.
            TimerCountdown -= 1

        End If
    End Sub

    'Begin Email Code
    Private Sub CheckEmail(ByVal ch1on As Boolean, ByVal emailT1 As Decimal, ByVal emailH1 As Decimal, ByVal ch2on As Boolean, ByVal emailT2 As Decimal, ByVal emailH2 As Decimal, ByVal ch3on As Boolean, ByVal emailT3 As Decimal, ByVal emailH3 As Decimal)
        ' Compares each active channel's temperature and humidity with warning limits from
        ' settings and builds one message for all new excursions. Each quantity uses a form-level
        ' latch (emailAlertT1, emailAlertH1 and so on), so an excursion is reported once, not on
        ' every reading.
        Try
            Dim emailString As String
            Dim emailUpperLimit1, emailUpperLimit2, emailUpperLimit3, emailLowerLimit1, emailLowerLimit2, emailLowerLimit3 As Decimal
            Dim emailUpperLimitH1, emailUpperLimitH2, emailUpperLimitH3, emailLowerLimitH1, emailLowerLimitH2, emailLowerLimitH3 As Decimal
            Dim EmailCtrl As Boolean = False
            Dim Today As DateTime = DateTime.Now
            ' The message begins with the time of the check; each alert below appends one line.
            emailString = "At " & Today.ToString() & ", " & vbCrLf & vbCrLf

            ' The limits are read from settings on every call, so changes take effect at the next
            ' reading.
            emailUpperLimit1 = Settings1.Default.emailTupper1
            emailUpperLimit2 = Settings1.Default.emailTupper2
            emailUpperLimit3 = Settings1.Default.emailTupper3
            emailLowerLimit1 = Settings1.Default.emailTlower1
            emailLowerLimit2 = Settings1.Default.emailTlower2
            emailLowerLimit3 = Settings1.Default.emailTlower3
            emailUpperLimitH1 = Settings1.Default.emailHupper1
            emailUpperLimitH2 = Settings1.Default.emailHupper2
            emailUpperLimitH3 = Settings1.Default.emailHupper3
            emailLowerLimitH1 = Settings1.Default.emailHlower1
            emailLowerLimitH2 = Settings1.Default.emailHlower2
            emailLowerLimitH3 = Settings1.Default.emailHlower3

            ' Channels whose flag is False are skipped entirely and their latches are left
            ' unchanged, so an alert latched before a channel went inactive stays latched.
            If ch1on Then
                ' A latch is set when an alert is written and cleared only when the value returns
                ' to within the limits, both inclusive. With limits 10 to 30, 31 sends an alert,
                ' 32 sends nothing, 25 clears the latch, and 5 then sends a below-limit alert.
                ' Going from 31 straight to 5 sends nothing, because the shared latch was never
                ' cleared.
                If emailT1 > emailUpperLimit1 AndAlso emailAlertT1 = False Then
                    EmailCtrl = True
                    emailString &= "Current Channel 1 temperature [" & emailT1.ToString & "] is above the upper warning limit of [" & emailUpperLimit1.ToString & "]. " & vbCrLf
                    emailAlertT1 = True
                End If

                ' The reset sits between the above and below checks. When the lower limit is not
                ' above the upper, the three ranges are disjoint, so at most one of the three
                ' blocks acts for a given value.
                If emailT1 <= emailUpperLimit1 And emailT1 >= emailLowerLimit1 AndAlso emailAlertT1 = True Then
                    emailAlertT1 = False
                End If
                If emailT1 < emailLowerLimit1 AndAlso emailAlertT1 = False Then
                    EmailCtrl = True
                    emailString &= "Current Channel 1 temperature [" & emailT1.ToString & "] is below the lower warning limit of [" & emailLowerLimit1.ToString & "]. " & vbCrLf
                    emailAlertT1 = True
                End If


                ' Humidity has its own latch, so a temperature alert and a humidity alert for the
                ' same channel are tracked independently and can appear in the same message.
                If emailH1 > emailUpperLimitH1 AndAlso emailAlertH1 = False Then
                    EmailCtrl = True
                    emailString &= "Current Channel 1 humidity [" & emailH1.ToString & "] is above the upper warning limit of [" & emailUpperLimitH1.ToString & "]. " & vbCrLf
                    emailAlertH1 = True
                End If
                If emailH1 <= emailUpperLimitH1 And emailH1 >= emailLowerLimitH1 AndAlso emailAlertH1 = True Then
                    emailAlertH1 = False
                End If
                If emailH1 < emailLowerLimitH1 AndAlso emailAlertH1 = False Then
                    EmailCtrl = True
                    emailString &= "Current Channel 1 humidity [" & emailH1.ToString & "] is below the lower warning limit of [" & emailLowerLimitH1.ToString & "]. " & vbCrLf
                    emailAlertH1 = True
                End If
            End If


            ' Channels 2 and 3 repeat the channel 1 checks with their own limits and latches.
            If ch2on Then
                If emailT2 > Settings1.Default.emailTupper2 AndAlso emailAlertT2 = False Then
                    EmailCtrl = True
                    emailString &= "Current Channel 2 temperature [" & emailT2.ToString & "] is above the upper warning limit of [" & emailUpperLimit2.ToString & "]. " & vbCrLf
                    emailAlertT2 = True
                End If
                If emailT2 <= emailUpperLimit2 And emailT2 >= emailLowerLimit2 AndAlso emailAlertT2 = True Then
                    emailAlertT2 = False
                End If
                If emailT2 < emailLowerLimit2 AndAlso emailAlertT2 = False Then
                    EmailCtrl = True
                    emailString &= "Current Channel 2 temperature [" & emailT2.ToString & "] is below the lower warning limit of [" & emailLowerLimit2.ToString & "]. " & vbCrLf
                    emailAlertT2 = True
                End If
                If emailH2 > emailUpperLimitH2 AndAlso emailAlertH2 = False Then
                    EmailCtrl = True
                    emailString &= "Current Channel 2 humidity [" & emailH2.ToString & "] is above the upper warning limit of [" & emailUpperLimitH2.ToString & "]. " & vbCrLf
                    emailAlertH2 = True
                End If
                If emailH2 <= emailUpperLimitH2 And emailH2 >= emailLowerLimitH2 AndAlso emailAlertH2 = True Then
                    emailAlertH2 = False
                End If
                If emailH2 < emailLowerLimitH2 AndAlso emailAlertH2 = False Then
                    EmailCtrl = True
                    emailString &= "Current Channel 2 humidity [" & emailH2.ToString & "] is below the lower warning limit of [" & emailLowerLimitH2.ToString & "]. " & vbCrLf
                    emailAlertH2 = True
                End If
            End If

            If ch3on Then
                If emailT3 > emailUpperLimit3 AndAlso emailAlertT3 = False Then
                    EmailCtrl = True
                    emailString &= "Current Channel 3 temperature [" & emailT3.ToString & "] is above the upper warning limit of [" & emailUpperLimit3.ToString & "]. " & vbCrLf
                    emailAlertT3 = True
                End If
                If emailT3 <= emailUpperLimit3 And emailT3 >= emailLowerLimit3 AndAlso emailAlertT3 = True Then
                    emailAlertT3 = False
                End If
                If emailT3 < emailLowerLimit3 AndAlso emailAlertT3 = False Then
                    EmailCtrl = True
                    emailString &= "Current Channel 3 temperature [" & emailT3.ToString & "] is below the lower warning limit of [" & emailLowerLimit3.ToString & "]. " & vbCrLf
                    emailAlertT3 = True
                End If
                If emailH3 > emailUpperLimitH3 AndAlso emailAlertH3 = False Then
                    EmailCtrl = True
                    emailString &= "Current Channel 3 humidity [" & emailH3.ToString & "] is above the upper warning limit of [" & emailUpperLimitH3.ToString & "]. " & vbCrLf
                    emailAlertH3 = True
                End If
                If emailH3 <= emailUpperLimitH3 And emailH3 >= emailLowerLimitH3 AndAlso emailAlertH3 = True Then
                    emailAlertH3 = False
                End If
                If emailH3 < emailLowerLimitH3 AndAlso emailAlertH3 = False Then
                    EmailCtrl = True
                    emailString &= "Current Channel 3 humidity [" & emailH3.ToString & "] is below the lower warning limit of [" & emailLowerLimitH3.ToString & "]. " & vbCrLf
                    emailAlertH3 = True
                End If

            End If

            ' Lines from all channels go out as a single message with a fixed subject, and nothing
            ' is sent when no latch was newly set.
            If EmailCtrl = True Then
                ExecuteEmail(emailString, "MOIST ROOM OUT OF RANGE")
            End If
            ' This log line is written on every call, whether or not ExecuteEmail was called.
            tboxMessage.Text &= "Msg 8: Email requested" & vbNewLine
            tboxMessage2.Text = "Msg 8s: Email requested"
        Catch ex As Exception
            ' If ExecuteEmail throws, the latches set above stay True, so the same excursion is
            ' not reported again on later readings.
            tboxMessage.Text &= "Error Code 8: " & ex.Message & vbNewLine
            tboxMessage2.Text = "Error Code 8s: " & ex.Message
        End Try

    End Sub

End Class
