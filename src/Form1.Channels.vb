' Restores the main form from saved settings, finds 1-Wire clock-type sensors on USB adapters, and
' lists serial ports. Every channel, port and sensor choice the user makes is written back to
' Settings1 straight away. Form1_Load drives startup in a fixed order: sensor labels and channel
' check boxes, then FindSensors (which fills ListSensors and polls each active channel), then
' FillComboPorts, then thresholds, recording state, backup sensors and window size. The change
' handlers each call Settings1.Default.Save right after updating a value, so the stored settings
' follow the controls. Four-outlet mode takes over the slots of channels 2 and 3 and shows panel 4
' instead.
Imports System.Data.OleDb
Imports System.IO
Imports com.dalsemi
Imports System.Math
Imports System.Data.Common
Imports System.ComponentModel
Imports System.Threading
Imports IBM.Data.DB2
Imports System.String
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies saved settings into the controls at startup. Setting a check box here raises its
    ''' CheckedChanged handler, which writes the same value back and saves again. Any exception
    ''' skips the rest of the load and is reported as Error Code 1, but FormLoaded is still set
    ''' afterwards because it sits outside the Try.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            tboxFreq.Text = Settings1.Default.RecordingInterval

            labCh1Sensor.Text = Settings1.Default.Sensor1
            labCh2Sensor.Text = Settings1.Default.Sensor2
            labCh3Sensor.Text = Settings1.Default.Sensor3
            labCh4Sensor.Text = Settings1.Default.Sensor4

            'chanell activation
            If Settings1.Default.Channel1Active = True Then
                cbox1.Checked = True
                Panel1.Visible = True
            Else
                cbox1.Checked = False
                Panel1.Visible = False
            End If

            If Settings1.Default.Channel2Active = True Then
                cbox2.Checked = True
                Panel2.Visible = True
            Else
                cbox2.Checked = False
                Panel2.Visible = False
            End If

            If Settings1.Default.Channel3Active = True Then
                cbox3.Checked = True
                Panel3.Visible = True
            Else
                cbox3.Checked = False
                Panel3.Visible = False
            End If

            ' Four-outlet mode overrides the channel 2 and 3 choices made just above. Clearing
            ' cbox2 and cbox3 runs their handlers, which set Channel2Active and Channel3Active to
            ' False and save, so the saved flags change too, not just the display.
            If Settings1.Default.FourPlugControll = True Then
                cbox2.Checked = False
                Panel2.Visible = False
                cbox3.Checked = False
                Panel3.Visible = False
                Label4thHeater.Visible = True
                Panel4.Visible = True
                Label4thHeater.Visible = True
            Else
                Panel4.Visible = False
                Label4thHeater.Visible = False
            End If

            ' FindSensors runs before FillComboPorts, so sensor problems are reported in the
            ' message box first. It also polls the active channels before their threshold text
            ' boxes below are filled.
            FindSensors()
            FillComboPorts()

            labFile.Text = Settings1.Default.File

            tLower1.Text = Settings1.Default.tLower1
            tUpper1.Text = Settings1.Default.tUpper1
            tLoweroff1.Text = Settings1.Default.tLowerOff1
            tUpperoff1.Text = Settings1.Default.tUpperOff1
            tMistOn1.Text = Settings1.Default.tMistOn1
            tMistOff1.Text = Settings1.Default.tMistOff1
            tMistSPhigh1.Text = Settings1.Default.tMistSPhigh1
            tMistSPlow1.Text = Settings1.Default.tMistSPlow1
            ' The mist mode is stored as a string. Any value other than "cycle" or "continuous",
            ' including an empty one, falls to the setpoint panel.
            If Settings1.Default.radioMist1 = "cycle" Then
                PanelMistCycle1.Visible = True
                PanelMistSP1.Visible = False
                rbMistCycle1.Checked = True
            ElseIf Settings1.Default.radioMist1 = "continuous" Then
                PanelMistCycle1.Visible = False
                PanelMistSP1.Visible = False
                rbMistCont1.Checked = True
            Else
                PanelMistCycle1.Visible = False
                PanelMistSP1.Visible = True
                rbMistSP1.Checked = True
            End If

            tLower2.Text = Settings1.Default.tLower2
            tUpper2.Text = Settings1.Default.tUpper2
            tLoweroff2.Text = Settings1.Default.tLowerOff2
            tUpperoff2.Text = Settings1.Default.tUpperOff2
            tMistOn2.Text = Settings1.Default.tMistOn2
            tMistOff2.Text = Settings1.Default.tMistOff2
            tMistSPhigh2.Text = Settings1.Default.tMistSPhigh2
            tMistSPlow2.Text = Settings1.Default.tMistSPlow2
            If Settings1.Default.radioMist2 = "cycle" Then
                PanelMistCycle2.Visible = True
                PanelMistSP2.Visible = False
                rbMistCycle2.Checked = True
            ElseIf Settings1.Default.radioMist2 = "continuous" Then
                PanelMistCycle2.Visible = False
                PanelMistSP2.Visible = False
                rbMistCont2.Checked = True
            Else
                PanelMistCycle2.Visible = False
                PanelMistSP2.Visible = True
                rbMistSP2.Checked = True
            End If

            tLower3.Text = Settings1.Default.tLower3
            tUpper3.Text = Settings1.Default.tUpper3
            tLoweroff3.Text = Settings1.Default.tLowerOff3
            tUpperoff3.Text = Settings1.Default.tUpperOff3
            tMistOn3.Text = Settings1.Default.tMistOn3
            tMistOff3.Text = Settings1.Default.tMistOff3
            tMistSPhigh3.Text = Settings1.Default.tMistSPhigh3
            tMistSPlow3.Text = Settings1.Default.tMistSPlow3
            If Settings1.Default.radioMist3 = "cycle" Then
                PanelMistCycle3.Visible = True
                PanelMistSP3.Visible = False
                rbMistCycle3.Checked = True
            ElseIf Settings1.Default.radioMist3 = "continuous" Then
                PanelMistCycle3.Visible = False
                PanelMistSP3.Visible = False
                rbMistCont3.Checked = True
            Else
                PanelMistCycle3.Visible = False
                PanelMistSP3.Visible = True
                rbMistSP3.Checked = True
            End If

            tLower4.Text = Settings1.Default.tLower4
            tUpper4.Text = Settings1.Default.tUpper4
            tLoweroff4.Text = Settings1.Default.tLowerOff4
            tUpperoff4.Text = Settings1.Default.tUpperOff4

            ' If recording was on when the settings were last saved, the Button3 click handler is
            ' called directly with Nothing for sender and args so that recording resumes.
            ' Otherwise the start button is shown and the stop button is hidden.
            If Settings1.Default.IsRecording = True Then
                Button3_Click(Nothing, Nothing)
            Else
                Button3.Visible = True
                Button4.Visible = False
            End If

            ' tboxMessage keeps a running log with a CR LF after each entry, while tboxMessage2 is
            ' overwritten and shows only the latest message.
            tboxMessage.Text &= "Msg 1: Application loaded successfully" & Chr(13) + Chr(10)
            tboxMessage2.Text = "Msg 1: Application loaded successfully"

            ' If a backup sensor is assigned, its check box and label are restored. Only when none
            ' is assigned and a backup was triggered does the button for that channel appear.
            If Settings1.Default.Ch1BUSensorAssigned Then
                ckBackupSensor1.Checked = True
                labCh1SensorBU.Text = Settings1.Default.Ch1BUSensor
            Else
                If Settings1.Default.Ch1BUSensorTriggered Then
                    btnBU1.Visible = True
                End If
            End If

            If Settings1.Default.Ch2BUSensorAssigned Then
                ckBackupSensor2.Checked = True
                labCh2SensorBU.Text = Settings1.Default.Ch2BUSensor
            Else
                If Settings1.Default.Ch2BUSensorTriggered Then
                    btnBU2.Visible = True
                End If
            End If

            If Settings1.Default.Ch3BUSensorAssigned Then
                ckBackupSensor3.Checked = True
                labCh3SensorBU.Text = Settings1.Default.Ch3BUSensor
            Else
                If Settings1.Default.Ch3BUSensorTriggered Then
                    btnBU3.Visible = True
                End If
            End If

            ' The window size is applied last, after all controls are populated.
            Me.Width = Settings1.Default.FormWidth
            Me.Height = Settings1.Default.FormHeight

        Catch ex As Exception
            tboxMessage.Text &= "Error Code 1: " & ex.Message & Chr(13) + Chr(10)
            tboxMessage2.Text = "Error Code 1: "

        End Try
        FormLoaded = True
    End Sub

    ''' <summary>
    ''' Lists the current serial ports in all three port combo boxes and, for each active channel,
    ''' reselects its saved port if it still exists.
    ''' </summary>
    Private Sub FillComboPorts()

        'This will look for serial ports and fill the combo boxes.
        'It checks whether the saved ports are still available.
        Dim PortName As String
        Dim Counter As Integer
        ComboPort1.Items.Clear()
        ComboPort2.Items.Clear()
        ComboPort3.Items.Clear()

        Dim serialPort1Found As Boolean = False
        Dim serialPort2Found As Boolean = False
        Dim serialPort3Found As Boolean = False

        ' A blank first entry lets a channel be left with no port selected.
        ComboPort1.Items.Add("")
        ComboPort2.Items.Add("")
        ComboPort3.Items.Add("")

        For Counter = 0 To My.Computer.Ports.SerialPortNames.Count - 1

            PortName = My.Computer.Ports.SerialPortNames.Item(Counter)

            ComboPort1.Items.Add(PortName)
            ComboPort2.Items.Add(PortName)
            ComboPort3.Items.Add(PortName)

            ' Ports are matched by exact string equality. A saved value that differs in case or
            ' spacing from the system name counts as not found.
            If Settings1.Default.Ch1Port = PortName Then serialPort1Found = True
            If Settings1.Default.Ch2Port = PortName Then serialPort2Found = True
            If Settings1.Default.Ch3Port = PortName Then serialPort3Found = True
        Next

        'Is the serial port assigned to channel 1 available?

        If Settings1.Default.Channel1Active = True Then
            If serialPort1Found = False Then
                tboxMessage.Text &= "The saved serial port [" + Settings1.Default.Ch1Port + "] for channel 1 was not found." + Chr(13) + Chr(10)
                tboxMessage2.Text = "The saved serial port [" + Settings1.Default.Ch1Port + "] for channel 1 was not found."
            Else

                ComboPort1.SelectedItem = Settings1.Default.Ch1Port

            End If
        End If

        'Is the serial port assigned to channel 2 available?
        If Settings1.Default.Channel2Active = True Then
            If serialPort2Found = False Then
                tboxMessage.Text &= "The saved serial port number for channel 2 was not found." + Chr(13) + Chr(10)
                tboxMessage2.Text = "The saved serial port number for channel 2 was not found."
            Else
                ComboPort2.SelectedItem = Settings1.Default.Ch2Port
            End If
        End If

        'Is the serial port assigned to channel 3 available?
        If Settings1.Default.Channel3Active = True Then
            If serialPort3Found = False Then
                tboxMessage.Text &= "The saved serial port number for channel 3 was not found." + Chr(13) + Chr(10)
                tboxMessage2.Text = "The saved serial port number for channel 3 was not found."
            Else
                ComboPort3.SelectedItem = Settings1.Default.Ch3Port
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the channel 1 on/off state and shows or hides its panel. Channel 1 is not affected by
    ''' four-outlet mode.
    ''' </summary>
    Private Sub cbox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox1.CheckedChanged

        If cbox1.Checked = True Then
            Settings1.Default.Channel1Active = True
            Panel1.Visible = True
        Else
            Settings1.Default.Channel1Active = False
            Panel1.Visible = False
        End If
        Settings1.Default.Save()

    End Sub

    ''' <summary>
    ''' In four-outlet mode, checking channel 2 is refused. Unchecking the box in the refusal branch
    ''' re-enters this handler through the Else path, which clears Channel2Active and hides the
    ''' panel. Save then runs once in that nested call and once more here.
    ''' </summary>
    Private Sub cbox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox2.CheckedChanged

        If cbox2.Checked = True Then
            If Settings1.Default.FourPlugControll = False Then
                Settings1.Default.Channel2Active = True
                Panel2.Visible = True
            Else
                System.Windows.Forms.MessageBox.Show("The Channel for the 4th Control Outlet is enabled. Channel 2 not available. Refer to the Utilities menu for 4th Outlet settings.")
                cbox2.Checked = False
            End If
        Else
            Settings1.Default.Channel2Active = False
            Panel2.Visible = False
        End If
        Settings1.Default.Save()

    End Sub

    ''' <summary>
    ''' Follows the same pattern as cbox2: in four-outlet mode channel 3 cannot be turned on, and
    ''' resetting the box re-enters this handler to store False.
    ''' </summary>
    Private Sub cbox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox3.CheckedChanged

        If cbox3.Checked = True Then
            If Settings1.Default.FourPlugControll = False Then
                Settings1.Default.Channel3Active = True
                Panel3.Visible = True
            Else
                System.Windows.Forms.MessageBox.Show("The Channel for the 4th Control Outlet is enabled. Channel 3 not available. Refer to the Utilities menu for 4th Outlet settings.")
                cbox3.Checked = False
            End If
        Else
            Settings1.Default.Channel3Active = False
            Panel3.Visible = False
        End If
        Settings1.Default.Save()

    End Sub

    ''' <summary>
    ''' Saves whatever item is selected, including the blank entry, as the channel 1 port. This also
    ''' fires when FillComboPorts preselects a saved port.
    ''' </summary>
    Private Sub ComboPort1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboPort1.SelectedIndexChanged
        Settings1.Default.Ch1Port = ComboPort1.SelectedItem
        Settings1.Default.Save()
    End Sub


    Private Sub ComboPort2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboPort2.SelectedIndexChanged
        Settings1.Default.Ch2Port = ComboPort2.SelectedItem
        Settings1.Default.Save()
    End Sub


    Private Sub ComboPort3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboPort3.SelectedIndexChanged
        Settings1.Default.Ch3Port = ComboPort3.SelectedItem
        Settings1.Default.Save()
    End Sub

    ''' <summary>
    ''' Scans USB adapter indexes 1 through the USBPorts setting, adding each clock-type 1-Wire
    ''' device not yet listed to ListSensors. It then checks that every active channel's saved
    ''' sensor string is present and polls that channel. If USBPorts is zero or less, no adapter is
    ''' opened and only the checks and polls run.
    ''' </summary>
    Private Sub FindSensors()

        Dim found As Boolean = False

        Try

            For I = 1 To Settings1.Default.USBPorts

                ' Errors for one adapter index, such as no adapter on that port, are swallowed
                ' here so the scan moves on to the next index.
                Try
                    adapter = com.dalsemi.onewire.OneWireAccessProvider.getAdapter("{DS9490}", "USB" & I.ToString)
                    Dim e As java.util.Enumeration = adapter.getAllDeviceContainers()
                    While (e.hasMoreElements())
                        ' found is reset for each device, so each address is checked against the
                        ' list on its own.
                        found = False
                        Dim oc = CType(e.nextElement(), com.dalsemi.onewire.container.OneWireContainer)
                        If TypeOf oc Is com.dalsemi.onewire.container.ClockContainer Then
                            Dim addr As String = oc.getAddressAsString()
                            ' Existing entries are compared by their first addr.Length characters,
                            ' because each entry starts with the address followed by the adapter
                            ' details. This keeps a repeated scan from adding the same device
                            ' twice, even if the adapter text differs.
                            Dim counter As Integer = addr.Length
                            If ListSensors.Items.Count > 0 Then
                                For ii = 0 To ListSensors.Items.Count - 1
                                    Dim text As String = ListSensors.Items(ii)
                                    If addr = text.Substring(0, counter) Then
                                        found = True
                                    End If
                                Next
                            End If

                            If found = False Then
                                ' An entry is stored as address, a space, adapter name, then port
                                ' in brackets. For adapter name N on port USB2 the result is
                                ' "<address> N [USB2]". butAddSensor saves this whole string as
                                ' the channel's sensor.
                                ListSensors.Items.Add(addr + " " & adapter.getAdapterName & " [" & adapter.getPortName & "]")
                            End If
                        End If
                    End While

                    ' The adapter port is released after each enumeration so the next index can be
                    ' opened.
                    adapter.freePort()

                Catch ex As Exception
                End Try

            Next


            ' The assigned sensor must equal a list entry exactly, including the adapter name and
            ' port text. A sensor found on a different port therefore fails this check even though
            ' its address matches. poleSensor1 is called whether or not the match succeeded.
            If Settings1.Default.Channel1Active = True Then
                Dim Ch1Found As Boolean = False
                For A = 0 To ListSensors.Items.Count - 1
                    If ListSensors.Items(A) = Settings1.Default.Sensor1 Then
                        Ch1Found = True
                    End If
                Next

                If Ch1Found = False Then
                    tboxMessage.Text &= "Error Code 41P: The Assigned Sensor for Channel 1 was not found. Until corrected, all other functions will not execute properly." + Chr(13) + Chr(10)
                    tboxMessage2.Text = "Error Code 41P: The Assigned Sensor for Channel 1 was not found. Until corrected, all other functions will not execute properly."
                    System.Windows.Forms.MessageBox.Show("The Assigned Sensor for Channel 1 was not found. Until corrected, all other functions will not execute properly.")
                End If
                poleSensor1()
            End If

            If Settings1.Default.Channel2Active = True Then
                Dim Ch2Found As Boolean = False
                For b = 0 To ListSensors.Items.Count - 1
                    If ListSensors.Items(b) = Settings1.Default.Sensor2 Then
                        Ch2Found = True
                    End If
                Next

                If Ch2Found = False Then
                    tboxMessage.Text &= "Error Code 42P: The Assigned Sensor for Channel 2 was not found. Until corrected, all other functions will not execute properly." + Chr(13) + Chr(10)
                    tboxMessage2.Text = "Error Code 42P: The Assigned Sensor for Channel 2 was not found. Until corrected, all other functions will not execute properly."
                    System.Windows.Forms.MessageBox.Show("The Assigned Sensor for Channel 2 was not found. Until corrected, all other functions will not execute properly.")
                End If
                poleSensor2()
            End If

            If Settings1.Default.Channel3Active = True Then
                Dim Ch3Found As Boolean = False
                For c = 0 To ListSensors.Items.Count - 1
                    If ListSensors.Items(c) = Settings1.Default.Sensor3 Then
                        Ch3Found = True
                    End If
                Next

                If Ch3Found = False Then
                    tboxMessage.Text &= "Error Code 43P: The Assigned Sensor for Channel 3 was not found. Until corrected, all other functions will not execute properly." + Chr(13) + Chr(10)
                    tboxMessage2.Text = "Error Code 43P: The Assigned Sensor for Channel 3 was not found. Until corrected, all other functions will not execute properly."
                    System.Windows.Forms.MessageBox.Show("The Assigned Sensor for Channel 3 was not found. Until corrected, all other functions will not execute properly.")
                End If
                poleSensor3()
            End If

            ' Sensor 4 is checked only in four-outlet mode, not by a Channel4Active flag.
            If Settings1.Default.FourPlugControll = True Then
                Dim Ch4Found As Boolean = False
                For d = 0 To ListSensors.Items.Count - 1
                    If ListSensors.Items(d) = Settings1.Default.Sensor4 Then
                        Ch4Found = True
                    End If
                Next

                If Ch4Found = False Then
                    tboxMessage.Text &= "Error Code 44P: The Assigned Sensor for Channel 4 was not found. Until corrected, all other functions will not execute properly." + Chr(13) + Chr(10)
                    tboxMessage2.Text = "Error Code 44P: The Assigned Sensor for Channel 4 was not found. Until corrected, all other functions will not execute properly."
                    System.Windows.Forms.MessageBox.Show("The Assigned Sensor for Channel 4 was not found. Until corrected, all other functions will not execute properly.")
                End If
                poleSensor4()
            End If

            ' This message is added whenever the outer Try completes, even if no sensor was added
            ' or an assigned sensor was missing.
            tboxMessage.Text &= "Msg 2: Thermocron Sensor(s) found." + Chr(13) + Chr(10)
            tboxMessage2.Text = "Msg 2: Thermocron Sensor(s) found."

        Catch ex As Exception
            tboxMessage.Text &= "Error Code 2:  " + ex.ToString + Chr(13) + Chr(10)
            tboxMessage2.Text = "Error Code 2:  " + ex.ToString
        End Try

    End Sub


    ''' <summary>
    ''' Assigns the highlighted list entry to channel 1, saves it, and polls right away. The stored
    ''' value is the full entry text, the same form FindSensors later matches exactly.
    ''' </summary>
    Private Sub butAddSensor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddSensor1.Click

        Settings1.Default.Sensor1 = ListSensors.SelectedItem
        Settings1.Default.Save()
        labCh1Sensor.Text = ListSensors.SelectedItem
        poleSensor1()

    End Sub

    ''' <summary>
    ''' Assigns the selected sensor entry to channel 2 in the same way as for channel 1.
    ''' </summary>
    Private Sub butAddSensor2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddSensor2.Click

        Settings1.Default.Sensor2 = ListSensors.SelectedItem
        Settings1.Default.Save()
        labCh2Sensor.Text = ListSensors.SelectedItem
        poleSensor2()
    End Sub

    ''' <summary>
    ''' Assigns the selected sensor entry to channel 3 in the same way. There is no handler here for
    ''' sensor 4, although FindSensors checks Sensor4 in four-outlet mode.
    ''' </summary>
    Private Sub butAddSensor3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddSensor3.Click

        Settings1.Default.Sensor3 = ListSensors.SelectedItem
        Settings1.Default.Save()
        labCh3Sensor.Text = ListSensors.SelectedItem
        poleSensor3()
    End Sub

End Class
