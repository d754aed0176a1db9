' Runs the misting and heat/cool outputs for three channels by sending short text commands over
' the form's serial ports, saves the user's limits and mist mode to Settings1, and uses a timer to
' decide each tick whether a channel's mist should change state. Each command reapplies the port
' settings, with the port name taken from that channel's combo box, then opens the port, writes
' one CR LF terminated code and closes it again. The MistOn and HeatOn/CoolOn flags and the
' picture/label indicators follow a command only after its write returns. TimerMist_Tick reads
' those flags, the per-channel MistTick counters and the setpoint text boxes to choose between the
' turn-on and turn-off routines. Every action appends a line to tboxMessage, which grows as a log,
' and replaces tboxMessage2, which shows only the latest message.
Imports System.IO.Ports
Imports IBM.Data.DB2

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Control2"
    'Channel 2
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub TurnMistOff2()
        Try
            ' The port is closed before it is reconfigured because SerialPort does not allow
            ' PortName to change while it is open; closing first lets the later assignments take
            ' effect.
            If SerialPort2.IsOpen Then : SerialPort2.Close() : End If
            With SerialPort2
                ' The name is read from the combo box on every call, so a new port selection is
                ' used by the next command without a restart.
                .PortName = ComboPort2.Text
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One
            End With
            ' Open, write and close wrap the single "F3" command, so the port is not held between
            ' commands and another routine can take it over with its own settings.
            SerialPort2.Open()
            SerialPort2.Write("F3" & vbCrLf)
            SerialPort2.Close()
            ' The flag is cleared and the indicators are hidden only after the write has
            ' succeeded, so a failed command is sent again.
            MistOn2 = False
            pbMiston2.Visible = False
            lMiston2.Visible = False
            ' The timestamped line is appended to the running log, while tboxMessage2 is
            ' overwritten so it shows only this latest event.
            tboxMessage.Text += "Msg 30: Ch. 2 Mist turned off " & DateTime.Now & vbCrLf
            tboxMessage2.Text = "Msg 30: Ch. 2 Mist turned off "
        Catch ex As Exception
            ' An exception from Open or Write, such as an unknown or busy port name, lands here,
            ' so MistOn2 and the indicators keep their previous values and only Error Code 30 is
            ' logged.
            tboxMessage.Text += "Error Code 30:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 30:" & ex.ToString
        End Try
    End Sub

    'Channel 3
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub TurnMistOff3()
        Try
            ' Works the same way as the channel 2 routine, but uses SerialPort3, ComboPort3,
            ' MistOn3 and message/error number 31.
            If SerialPort3.IsOpen Then : SerialPort3.Close() : End If
            With SerialPort3
                .PortName = ComboPort3.Text
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One
            End With
            SerialPort3.Open()
            SerialPort3.Write("F3" & vbCrLf)
            SerialPort3.Close()
            ' As with channel 2, MistOn3 and the indicators change only after the write has
            ' returned without an exception.
            MistOn3 = False
            pbMiston3.Visible = False
            lMiston3.Visible = False
            tboxMessage.Text += "Msg 31: Ch. 3 Mist turned off " & DateTime.Now & vbCrLf
            tboxMessage2.Text = "Msg 31: Ch. 3 Mist turned off "
        Catch ex As Exception
            tboxMessage.Text += "Error Code 31:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 31:" & ex.ToString
        End Try
    End Sub

    'Triggers Heat AND Cool in a pair
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub TriggerHeatCool(ByVal Channel As Integer, ByVal Activate_Heat As Boolean, ByVal Activate_Cool As Boolean)
        ' Each device takes one code per output: the digit 1 is heat, 2 is cool, N switches an
        ' output on and F switches it off. For example, TriggerHeatCool(2, True, False) sends "F2"
        ' and then "N1" on SerialPort2 and logs "Channel 2: Heat On; Cool Off. ".
        Dim code_cool As String
        Dim code_heat As String
        ' The message text is built from the requested states before any port I/O, but it is
        ' logged only if every write succeeds.
        Dim text_to_append As String = "Channel " & Channel.ToString & ": "
        If Activate_Heat = False Then
            code_heat = "F1"
            text_to_append += "Heat Off; "
        Else
            code_heat = "N1"
            text_to_append += "Heat On; "
        End If
        If Activate_Cool = False Then
            code_cool = "F2"
            text_to_append += "Cool Off. "
        Else
            code_cool = "N2"
            text_to_append += "Cool On. "
        End If
        Try
            ' Only 1 and 2 are tested explicitly; any other Channel value, for example 0 or 4,
            ' falls through to the channel 3 branch.
            If Channel = 1 Then
                If SerialPort1.IsOpen Then : SerialPort1.Close() : End If
                With SerialPort1
                    .PortName = ComboPort1.Text
                    .BaudRate = 9600
                    .Parity = Parity.None
                    .DataBits = 8
                    .StopBits = StopBits.One
                End With
                ' The cool code goes out before the heat code, each in its own open/write/close
                ' cycle, so the device receives two separate lines.
                SerialPort1.Open()
                SerialPort1.Write(code_cool & vbCrLf)
                SerialPort1.Close()
                SerialPort1.Open()
                SerialPort1.Write(code_heat & vbCrLf)
                SerialPort1.Close()
                ' The flags and indicators are set only after both writes have returned. If the
                ' second write throws, none of them change, even though the cool command may
                ' already have reached the device.
                If Activate_Heat = True Then
                    pbHeaton1.Visible = True : lHeaton1.Visible = True
                    HeatOn1 = True
                Else
                    pbHeaton1.Visible = False : lHeaton1.Visible = False
                    HeatOn1 = False
                End If
                If Activate_Cool = True Then
                    pbCoolon1.Visible = True : lCoolon1.Visible = True
                    CoolOn1 = True
                Else
                    pbCoolon1.Visible = False : lCoolon1.Visible = False
                    CoolOn1 = False
                End If
            ElseIf Channel = 2 Then
                ' Channel 2 repeats the channel 1 sequence using SerialPort2, ComboPort2 and its
                ' own flags and indicators.
                If SerialPort2.IsOpen Then : SerialPort2.Close() : End If
                With SerialPort2
                    .PortName = ComboPort2.Text
                    .BaudRate = 9600
                    .Parity = Parity.None
                    .DataBits = 8
                    .StopBits = StopBits.One
                End With
                SerialPort2.Open()
                SerialPort2.Write(code_cool & vbCrLf)
                SerialPort2.Close()
                SerialPort2.Open()
                SerialPort2.Write(code_heat & vbCrLf)
                SerialPort2.Close()
                If Activate_Heat = True Then
                    pbHeaton2.Visible = True : lHeaton2.Visible = True
                    HeatOn2 = True
                Else
                    pbHeaton2.Visible = False : lHeaton2.Visible = False
                    HeatOn2 = False
                End If
                If Activate_Cool = True Then
                    pbCoolon2.Visible = True : lCoolon2.Visible = True
                    CoolOn2 = True
                Else
                    pbCoolon2.Visible = False : lCoolon2.Visible = False
                    CoolOn2 = False
                End If
            Else
                ' Channel 3 repeats the same sequence using SerialPort3 and ComboPort3.
                If SerialPort3.IsOpen Then : SerialPort3.Close() : End If
                With SerialPort3
                    .PortName = ComboPort3.Text
                    .BaudRate = 9600
                    .Parity = Parity.None
                    .DataBits = 8
                    .StopBits = StopBits.One
                End With
                SerialPort3.Open()
                SerialPort3.Write(code_cool & vbCrLf)
                SerialPort3.Close()
                SerialPort3.Open()
                SerialPort3.Write(code_heat & vbCrLf)
                SerialPort3.Close()
                If Activate_Heat = True Then
                    pbHeaton3.Visible = True : lHeaton3.Visible = True
                    HeatOn3 = True
                Else
                    pbHeaton3.Visible = False : lHeaton3.Visible = False
                    HeatOn3 = False
                End If
                If Activate_Cool = True Then
                    pbCoolon3.Visible = True : lCoolon3.Visible = True
                    CoolOn3 = True
                Else
                    pbCoolon3.Visible = False : lCoolon3.Visible = False
                    CoolOn3 = False
                End If
            End If
            ' This line is reached only when the selected channel's writes all succeeded.
            tboxMessage.Text += text_to_append & vbCrLf
            tboxMessage2.Text = text_to_append
        Catch ex As Exception
            ' All three channels share Error Code 24, so the log entry alone does not show which
            ' channel failed; the exception text has to be checked.
            tboxMessage.Text += "Error Code 24:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 24:" & ex.ToString
        End Try
    End Sub
#End Region

#Region "User-defined humidity/temperature values"
    'Channel 1
    Private Sub tLower1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tLower1.TextChanged
        ' Text is persisted only when the whole box parses as a number, and Save runs on every
        ' qualifying change. Typing "45" saves "4" and then "45"; clearing the box keeps the last
        ' numeric value saved, because empty text fails IsNumeric.
        If IsNumeric(tLower1.Text) = True Then
            Settings1.Default.tLower1 = tLower1.Text
            Settings1.Default.Save()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same save rule as tLower1, and each keystroke that leaves a numeric value writes
    ''' the settings file again.
    ''' </summary>
    Private Sub tUpper1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tUpper1.TextChanged
        If IsNumeric(tUpper1.Text) = True Then
            Settings1.Default.tUpper1 = tUpper1.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tUpper1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tUpper1.KeyPress
        ' Only characters that IsNumeric accepts on their own, plus Backspace,
        ' reach the box. Every other key is swallowed here.
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    ''' <summary>
    ''' The off limits are persisted under the tLowerOff1 and tUpperOff1 settings names, which
    ''' differ in case from the text box names.
    ''' </summary>
    Private Sub tLoweroff1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tLoweroff1.TextChanged
        If IsNumeric(tLoweroff1.Text) = True Then
            Settings1.Default.tLowerOff1 = tLoweroff1.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tLoweroff1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tLoweroff1.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tUpperoff1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tUpperoff1.TextChanged
        If IsNumeric(tUpperoff1.Text) = True Then
            Settings1.Default.tUpperOff1 = tUpperoff1.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tUpperoff1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tUpperoff1.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both on the button that loses the check and on the one that gains it;
    ''' the Checked guard makes sure only the newly selected mode is written.
    ''' </summary>
    Private Sub rbMistCycle1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMistCycle1.CheckedChanged
        If rbMistCycle1.Checked Then
            ' The strings "cycle", "continuous" and "controlled" are the only values these
            ' handlers store in radioMist1, and they are the three mode names kept in settings.
            Settings1.Default.radioMist1 = "cycle"
            Settings1.Default.Save()
            ' Cycle mode shows only the on/off duration panel and hides the setpoint panel.
            PanelMistCycle1.Visible = True
            PanelMistSP1.Visible = False
        End If
    End Sub

    Private Sub rbMistCont1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMistCont1.CheckedChanged
        If rbMistCont1.Checked Then
            Settings1.Default.radioMist1 = "continuous"
            Settings1.Default.Save()
            ' Continuous mode needs no parameters, so both panels are hidden.
            PanelMistCycle1.Visible = False
            PanelMistSP1.Visible = False
        End If
    End Sub

    Private Sub rbMistSP1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMistSP1.CheckedChanged
        If rbMistSP1.Checked Then
            Settings1.Default.radioMist1 = "controlled"
            Settings1.Default.Save()
            ' Setpoint mode shows only the humidity setpoint panel.
            PanelMistCycle1.Visible = False
            PanelMistSP1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The timer reads the setpoints straight from these text boxes, not from Settings1, so a new
    ''' value takes effect on the next tick whether or not it was saved.
    ''' </summary>
    Private Sub tMistSPlow1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMistSPlow1.TextChanged
        If IsNumeric(tMistSPlow1.Text) = True Then
            Settings1.Default.tMistSPlow1 = tMistSPlow1.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tMistSPlow1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tMistSPlow1.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tMistSPhigh1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMistSPhigh1.TextChanged
        If IsNumeric(tMistSPhigh1.Text) = True Then
            Settings1.Default.tMistSPhigh1 = tMistSPhigh1.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tMistSPhigh1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tMistSPhigh1.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    ''' <summary>
    ''' tMistOn1 and tMistOff1 are counted in TimerMist ticks, not in seconds; the cycle branch of
    ''' TimerMist_Tick compares MistTick1 against them.
    ''' </summary>
    Private Sub tMistOn1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMistOn1.TextChanged
        If IsNumeric(tMistOn1.Text) = True Then
            Settings1.Default.tMistOn1 = tMistOn1.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tMistOn1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tMistOn1.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tMistOff1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMistOff1.TextChanged
        If IsNumeric(tMistOff1.Text) = True Then
            Settings1.Default.tMistOff1 = tMistOff1.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tMistOff1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tMistOff1.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    'Channel 2
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub tLower2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tLower2.TextChanged
        ' Channel 2 follows the same rule as channel 1: only numeric text is stored, and it is
        ' saved on every change.
        If IsNumeric(tLower2.Text) = True Then
            Settings1.Default.tLower2 = tLower2.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tLower2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tLower2.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tUpper2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tUpper2.TextChanged
        If IsNumeric(tUpper2.Text) = True Then
            Settings1.Default.tUpper2 = tUpper2.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tUpper2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tUpper2.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tLoweroff2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tLoweroff2.TextChanged
        If IsNumeric(tLoweroff2.Text) = True Then
            Settings1.Default.tLowerOff2 = tLoweroff2.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tLoweroff2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tLoweroff2.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tUpperoff2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tUpperoff2.TextChanged
        If IsNumeric(tUpperoff2.Text) = True Then
            Settings1.Default.tUpperOff2 = tUpperoff2.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tUpperoff2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tUpperoff2.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    ''' <summary>
    ''' Same mode switching as channel 1, stored in radioMist2 and toggling the channel 2 panels.
    ''' </summary>
    Private Sub rbMistCycle2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMistCycle2.CheckedChanged
        If rbMistCycle2.Checked Then
            Settings1.Default.radioMist2 = "cycle"
            Settings1.Default.Save()
            PanelMistCycle2.Visible = True
            PanelMistSP2.Visible = False
        End If
    End Sub

    Private Sub rbMistCont2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMistCont2.CheckedChanged
        If rbMistCont2.Checked Then
            Settings1.Default.radioMist2 = "continuous"
            Settings1.Default.Save()
            PanelMistCycle2.Visible = False
            PanelMistSP2.Visible = False
        End If
    End Sub

    Private Sub rbMistSP2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMistSP2.CheckedChanged
        If rbMistSP2.Checked Then
            Settings1.Default.radioMist2 = "controlled"
            Settings1.Default.Save()
            PanelMistCycle2.Visible = False
            PanelMistSP2.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Read directly by the channel 2 setpoint branch of TimerMist_Tick.
    ''' </summary>
    Private Sub tMistSPlow2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMistSPlow2.TextChanged
        If IsNumeric(tMistSPlow2.Text) = True Then
            Settings1.Default.tMistSPlow2 = tMistSPlow2.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tMistSPlow2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tMistSPlow2.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tMistSPhigh2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMistSPhigh2.TextChanged
        If IsNumeric(tMistSPhigh2.Text) = True Then
            Settings1.Default.tMistSPhigh2 = tMistSPhigh2.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tMistSPhigh2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tMistSPhigh2.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tMistOn2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMistOn2.TextChanged
        If IsNumeric(tMistOn2.Text) = True Then
            Settings1.Default.tMistOn2 = tMistOn2.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tMistOn2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tMistOn2.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tMistOff2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMistOff2.TextChanged
        If IsNumeric(tMistOff2.Text) = True Then
            Settings1.Default.tMistOff2 = tMistOff2.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tMistOff2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tMistOff2.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    'Channel 3
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub tLower3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tLower3.TextChanged
        ' Channel 3 follows the same save rule as channels 1 and 2.
        If IsNumeric(tLower3.Text) = True Then
            Settings1.Default.tLower3 = tLower3.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tLower3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tLower3.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tUpper3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tUpper3.TextChanged
        If IsNumeric(tUpper3.Text) = True Then
            Settings1.Default.tUpper3 = tUpper3.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tUpper3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tUpper3.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tLoweroff3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tLoweroff3.TextChanged
        If IsNumeric(tLoweroff3.Text) = True Then
            Settings1.Default.tLowerOff3 = tLoweroff3.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tLoweroff3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tLoweroff3.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tUpperoff3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tUpperoff3.TextChanged
        If IsNumeric(tUpperoff3.Text) = True Then
            Settings1.Default.tUpperOff3 = tUpperoff3.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tUpperoff3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tUpperoff3.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    ''' <summary>
    ''' Same mode switching as channel 1, stored in radioMist3 and toggling the channel 3 panels.
    ''' </summary>
    Private Sub rbMistCycle3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMistCycle3.CheckedChanged
        If rbMistCycle3.Checked Then
            Settings1.Default.radioMist3 = "cycle"
            Settings1.Default.Save()
            PanelMistCycle3.Visible = True
            PanelMistSP3.Visible = False
        End If
    End Sub

    Private Sub rbMistCont3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMistCont3.CheckedChanged
        If rbMistCont3.Checked Then
            Settings1.Default.radioMist3 = "continuous"
            Settings1.Default.Save()
            PanelMistCycle3.Visible = False
            PanelMistSP3.Visible = False
        End If
    End Sub

    Private Sub rbMistSP3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMistSP3.CheckedChanged
        If rbMistSP3.Checked Then
            Settings1.Default.radioMist3 = "controlled"
            Settings1.Default.Save()
            PanelMistCycle3.Visible = False
            PanelMistSP3.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Read directly by the channel 3 setpoint branch of TimerMist_Tick.
    ''' </summary>
    Private Sub tMistSPlow3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMistSPlow3.TextChanged
        If IsNumeric(tMistSPlow3.Text) = True Then
            Settings1.Default.tMistSPlow3 = tMistSPlow3.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tMistSPlow3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tMistSPlow3.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tMistSPhigh3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMistSPhigh3.TextChanged
        If IsNumeric(tMistSPhigh3.Text) = True Then
            Settings1.Default.tMistSPhigh3 = tMistSPhigh3.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tMistSPhigh3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tMistSPhigh3.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tMistOn3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMistOn3.TextChanged
        If IsNumeric(tMistOn3.Text) = True Then
            Settings1.Default.tMistOn3 = tMistOn3.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tMistOn3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tMistOn3.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub

    Private Sub tMistOff3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tMistOff3.TextChanged
        If IsNumeric(tMistOff3.Text) = True Then
            Settings1.Default.tMistOff3 = tMistOff3.Text
            Settings1.Default.Save()
        End If
    End Sub

    Private Sub tMistOff3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tMistOff3.KeyPress
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ControlChars.Back)
    End Sub
#End Region

    ''' <summary>
    ''' Channels are handled in order 1, 2, 3 under one Try. The mode comes from whichever radio
    ''' button is checked, and the current state from the MistOn flags. An exception on channel 1
    ''' therefore skips channels 2 and 3 for that tick.
    ''' </summary>
    Private Sub TimerMist_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMist.Tick
        Try
            ' An inactive channel is skipped entirely, so its MistTick counter does not advance
            ' while it is off.
            If Settings1.Default.Channel1Active = True Then
                If rbMistSP1.Checked = True Then    'Setpoint Control
                    ' The label and text box strings are converted to Decimal implicitly; empty or
                    ' non-numeric text throws and ends the tick through Error Code 32.
                    Dim curHumidity As Decimal = lblCurrentHumidity1.Text
                    Dim SPLow As Decimal = tMistSPlow1.Text
                    Dim SPHigh As Decimal = tMistSPhigh1.Text
                    ' This gives hysteresis between the two setpoints. With low 40 and high 60, a
                    ' reading of 35 turns the mist on, 50 leaves it in its current state, and 65
                    ' turns it off. With equal setpoints, a reading exactly at that value changes
                    ' nothing.
                    If SPHigh >= SPLow Then
                        If curHumidity < SPLow And MistOn1 = False Then
                            ' Channel 1 calls TurnMistOn and TurnMistOff without a suffix, while
                            ' channels 2 and 3 call their numbered routines.
                            TurnMistOn()
                        ElseIf curHumidity > SPHigh And MistOn1 = True Then
                            TurnMistOff()
                        End If
                    Else
                        ' Nothing is switched while the setpoints are inverted, and this message
                        ' is appended again on every tick until they are corrected.
                        tboxMessage.Text += "The upper setpoint for [Humidity Mister Channel 1] is below the lower setpoint." & vbCrLf
                        tboxMessage2.Text = "The upper setpoint for [Humidity Mister Channel 1] is below the lower setpoint."
                    End If
                ElseIf rbMistCycle1.Checked = True Then    'Repetitive Cycle
                    ' Multiplying the text by 1 forces a numeric conversion. With an on-time of 3,
                    ' the tick that switches the mist on leaves MistTick1 at 1, the checks at 1
                    ' and 2 do nothing, and the check at 3 switches it off, so the mist stays on
                    ' for three timer intervals.
                    If MistOn1 = True And MistTick1 >= (tMistOn1.Text * 1) Then
                        TurnMistOff() : MistTick1 = 0
                    ElseIf MistOn1 = False And MistTick1 >= (tMistOff1.Text * 1) Then
                        TurnMistOn() : MistTick1 = 0
                    End If
                    ' The increment follows the check, so after a switch the counter starts the
                    ' next interval at 1, not 0.
                    MistTick1 += 1
                Else    'Continuous
                    ' In continuous mode, switching on is attempted on every tick while the flag
                    ' is False, so a failed attempt is repeated automatically.
                    If MistOn1 = False Then : TurnMistOn() : End If
                End If
            End If
            If Settings1.Default.Channel2Active = True Then
                If rbMistSP2.Checked = True Then    'Setpoint Control
                    Dim curHumidity As Decimal = lblCurrentHumidity2.Text
                    Dim SPLow As Decimal = tMistSPlow2.Text
                    Dim SPHigh As Decimal = tMistSPhigh2.Text
                    If SPHigh >= SPLow Then
                        If curHumidity < SPLow And MistOn2 = False Then
                            TurnMistOn2()
                        ElseIf curHumidity > SPHigh And MistOn2 = True Then
                            ' TurnMistOff2 clears MistOn2 only when the off command reached the
                            ' port, so a failed one is sent again on the next tick.
                            TurnMistOff2()
                        End If
                    Else
                        tboxMessage.Text += "The upper setpoint for [Humidity Mister Channel 2] is below the lower setpoint." & vbCrLf
                        tboxMessage2.Text = "The upper setpoint for [Humidity Mister Channel 2] is below the lower setpoint."
                    End If
                ElseIf rbMistCycle2.Checked = True Then    'Repetitive Cycle
                    ' Same tick counting as channel 1, using MistTick2 and the channel 2 duration
                    ' boxes.
                    If MistOn2 = True And MistTick2 >= (tMistOn2.Text * 1) Then
                        TurnMistOff2() : MistTick2 = 0
                    ElseIf MistOn2 = False And MistTick2 >= (tMistOff2.Text * 1) Then
                        TurnMistOn2() : MistTick2 = 0
                    End If
                    MistTick2 += 1
                Else    'Continuous
                    ' Channel 2 continuous mode keeps retrying TurnMistOn2 on every tick until
                    ' MistOn2 becomes True.
                    If MistOn2 = False Then : TurnMistOn2() : End If
                End If
            End If
            If Settings1.Default.Channel3Active = True Then
                If rbMistSP3.Checked = True Then    'Setpoint Control
                    ' Channel 3 follows the same conversion and hysteresis rules as the other
                    ' channels.
                    Dim curHumidity As Decimal = lblCurrentHumidity3.Text
                    Dim SPLow As Decimal = tMistSPlow3.Text
                    Dim SPHigh As Decimal = tMistSPhigh3.Text
                    If SPHigh >= SPLow Then
                        If curHumidity < SPLow And MistOn3 = False Then
                            TurnMistOn3()
                        ElseIf curHumidity > SPHigh And MistOn3 = True Then
                            TurnMistOff3()
                        End If
                    Else
                        tboxMessage.Text += "The upper setpoint for [Humidity Mister Channel 3] is below the lower setpoint." & vbCrLf
                        tboxMessage2.Text = "The upper setpoint for [Humidity Mister Channel 3] is below the lower setpoint."
                    End If
                ElseIf rbMistCycle3.Checked = True Then    'Repetitive Cycle
                    ' Same tick counting as channel 1, using MistTick3 and the channel 3 duration
                    ' boxes.
                    If MistOn3 = True And MistTick3 >= (tMistOn3.Text * 1) Then
                        TurnMistOff3() : MistTick3 = 0
                    ElseIf MistOn3 = False And MistTick3 >= (tMistOff3.Text * 1) Then
                        TurnMistOn3() : MistTick3 = 0
                    End If
                    MistTick3 += 1
                Else    'Continuous
                    If MistOn3 = False Then : TurnMistOn3() : End If
                End If
            End If

        Catch ex As Exception
            ' Unlike the port routines, only ex.Message is logged here, so the entry carries no
            ' stack trace.
            tboxMessage.Text += "Error Code 32: " & ex.Message & vbCrLf
            tboxMessage2.Text = "Error Code 32: " & ex.Message
        End Try
    End Sub

End Class
