' The form loads calibration offsets, email alert limits, remote database details, combo room,
' four-outlet and polling settings from Settings1.Default into its controls, and writes them back
' through SaveChanges when the window closes. It also drives a controller by hand over
' SerialPort1: Button5 opens the chosen port, Button1 and Button2 send an ON or OFF code for one
' channel, and replies are passed to the UI thread and matched against the same codes. Some check
' boxes and radio buttons save their own setting at once, so those values persist even if
' SaveChanges later fails. FourthOutletEnabled is shared state kept in step with Check4Plug, and
' Check4Plug and CheckComboRoom are linked so that four-plug mode is never left on while combo
' room is off.
Imports System.IO.Ports
Imports System.Net      'for net credentials
Imports System.Net.Mail 'for Smtpclient and SMPTMESAGE
Public Class Form2
    'this file controls the utilities window
    Public Shared FourthOutletEnabled As Boolean

    'this method controls the MODULE form

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'initial funtion that loads when the module form is opened, (it is called "forrm2") it just has calibration stuff
        'this loads up all the control positions when you open the form

        Dim N As Integer = 0
        ' Ports are listed only once, at load, and nothing else in this form adds to ComboPort, so
        ' a port attached later shows up only after the form is reopened.
        For N = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            ComboPort.Items.Add(My.Computer.Ports.SerialPortNames(N))
        Next
        '*********************************************************************************
        'here we are reading the correct settings from memory and filling in the boxes

        tM_correct.Text = Settings1.Default.M_Correction1
        ' Each channel has a pair of correction values, and the fourth pair is shown only in
        ' four-plug mode; SaveChanges parses all four pairs back with CDec.
        tH_correct.Text = Settings1.Default.H_Correction1

        tM_correct2.Text = Settings1.Default.M_Correction2
        tH_correct2.Text = Settings1.Default.H_Correction2

        tM_correct3.Text = Settings1.Default.M_Correction3
        tH_correct3.Text = Settings1.Default.H_Correction3

        tM_correct4.Text = Settings1.Default.M_Correction4
        tH_correct4.Text = Settings1.Default.H_Correction4

        mailAddress.Text = Settings1.Default.EmailAddress
        mailPassword.Text = Settings1.Default.EmailPassword
        mailServer.Text = Settings1.Default.EmailServer
        mailDestinationAddress.Text = Settings1.Default.EmailDestinationAddress
        mailTupper.Text = Settings1.Default.emailTupper1
        mailTlower.Text = Settings1.Default.emailTlower1
        mailHupper.Text = Settings1.Default.emailHupper1
        mailHlower.Text = Settings1.Default.emailHlower1

        mailTupper2.Text = Settings1.Default.emailTupper2
        mailTlower2.Text = Settings1.Default.emailTlower2
        mailHupper2.Text = Settings1.Default.emailHupper2
        mailHlower2.Text = Settings1.Default.emailHlower2

        mailTupper3.Text = Settings1.Default.emailTupper3
        mailTlower3.Text = Settings1.Default.emailTlower3
        mailHupper3.Text = Settings1.Default.emailHupper3
        mailHlower3.Text = Settings1.Default.emailHlower3

        ' If the stored value differs from the box's current state, setting Checked raises
        ' chkEmail_CheckedChanged, which writes the same value back and saves.
        If Settings1.Default.EmailActive Then
            chkEmail.Checked = True
        Else
            chkEmail.Checked = False
        End If

        If Settings1.Default.EmailError Then
            cbErrorEmail.Checked = True
        Else
            cbErrorEmail.Checked = False
        End If

        If Settings1.Default.REMOTE_ON Then
            CheckRemote.Checked = True
        Else
            CheckRemote.Checked = False
        End If
        trServer.Text = Settings1.Default.REMOTE_DataSource
        trPort.Text = Settings1.Default.REMOTE_Port
        trDatabase.Text = Settings1.Default.REMOTE_Database
        trUserid.Text = Settings1.Default.REMOTE_UserID
        trPassword.Text = Settings1.Default.REMOTE_Password
        trRoom1.Text = Settings1.Default.REMOTE_Room1.ToString
        trPort.Text = Settings1.Default.REMOTE_Port
        ' Only the exact text "SQLServer" selects SQL Server, and anything else, including an
        ' empty setting, selects DB2; SaveChanges writes only these two strings.
        If Settings1.Default.REMOTE_DatabaseTpye = "SQLServer" Then
            RadioSQLServer.Checked = True
            RadioDB2.Checked = False
        Else
            RadioSQLServer.Checked = False
            RadioDB2.Checked = True
        End If
        trRoom1.Text = Settings1.Default.REMOTE_Room1
        trRoom2.Text = Settings1.Default.REMOTE_Room2
        trRoom3.Text = Settings1.Default.REMOTE_Room3

        If Settings1.Default.ComboRoomEnabled Then
            CheckComboRoom.Checked = True
        Else
            CheckComboRoom.Checked = False
        End If

        ' Setting Check4Plug.Checked raises Check4Plug_CheckedChanged only when the state changes,
        ' so the visibility lines are repeated here for the case where no event fires. When the
        ' event does fire with True, it also checks CheckComboRoom, overriding the combo room
        ' value loaded above.
        If Settings1.Default.FourPlugControll Then
            Check4Plug.Checked = True
            RadioButton4.Visible = True
            FourthOutletEnabled = True
            tM_correct4.Visible = True
            tH_correct4.Visible = True
            Label33.Visible = True
            Label34.Visible = True
        Else
            Check4Plug.Checked = False
            RadioButton4.Visible = False
            FourthOutletEnabled = False
            tM_correct4.Visible = False
            tH_correct4.Visible = False
            Label33.Visible = False
            Label34.Visible = False
        End If

        ' Any value other than "Auto" shows Cycle mode, which matches SaveChanges writing only
        ' "Auto" or "Cycle".
        If Settings1.Default.ModeSelect1 = "Auto" Then
            rbModeAuto1.Checked = True
        Else
            rbModeCycle1.Checked = True
        End If
        If Settings1.Default.ModeSelect2 = "Auto" Then
            rbModeAuto2.Checked = True
        Else
            rbModeCycle2.Checked = True
        End If
        If Settings1.Default.ModeSelect3 = "Auto" Then
            rbModeAuto3.Checked = True
        Else
            rbModeCycle3.Checked = True
        End If


        tComboRoom.Text = Settings1.Default.ComboRoomTolerance
        tUSBcount.Text = Settings1.Default.USBPorts.ToString

        ' Checking rbPollAlt may raise rbPollAlt_CheckedChanged, which saves and fills tbPollFreq;
        ' the frequency is still filled here for when no event fires.
        If Settings1.Default.PollTimerEnabled Then
            rbPollAlt.Checked = True
            rbPollAtRead.Checked = False
            tbPollFreq.Visible = True
            tbPollFreq.Text = Settings1.Default.PollFrequency_m
        Else
            rbPollAlt.Checked = False
            rbPollAtRead.Checked = True
            tbPollFreq.Visible = False
        End If

    End Sub


#Region "serial port functions"

    ''' <summary>
    ''' The channel is the first checked button among RadioButton1 to RadioButton3, and if none of
    ''' them is checked, channel 4 is used. With RadioButton2 checked, the port is sent "N2"
    ''' followed by CRLF. A write to a closed port throws, and the error is shown in a message box.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'this is the manual turn on button
        txtDataReceived.Clear()
        Try
            Dim cmdString As String
            Dim cmdtype As String
            If RadioButton1.Checked = True Then
                cmdString = "1"
                cmdtype = "Heating"
            ElseIf RadioButton2.Checked = True Then
                cmdString = "2"
                cmdtype = "Cooling"
            ElseIf RadioButton3.Checked = True Then
                cmdString = "3"
                cmdtype = "Mist Timer"
            Else
                cmdString = "4"
                cmdtype = "Heating 2"
            End If
            ' The frame is a command letter, a channel digit and CRLF; updateTextBox looks for
            ' these same two-character codes in what comes back.
            SerialPort1.Write("N" & cmdString & vbCrLf)
            LabelStatus.Text = "ON command sent to " & cmdtype & " channel"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors Button1 with the same channel choice, but sends "F" instead of "N", so RadioButton3
    ''' gives "F3" followed by CRLF.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'this is the manual turn off button
        txtDataReceived.Clear()
        Try
            Dim cmdString As String
            Dim cmdtype As String
            If RadioButton1.Checked = True Then
                cmdString = "1"
                cmdtype = "Heating"
            ElseIf RadioButton2.Checked = True Then
                cmdString = "2"
                cmdtype = "Cooling"
            ElseIf RadioButton3.Checked = True Then
                cmdString = "3"
                cmdtype = "Mist Timer"
            Else
                cmdString = "4"
                cmdtype = "Heating 2"
            End If
            SerialPort1.Write("F" & cmdString & vbCrLf)
            LabelStatus.Text = "OFF command sent to " & cmdtype & " channel"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'this is the manual loop back button
        txtDataReceived.Clear()
        Try
            ' If nothing is selected in ComboPort, the port name part is left empty. Any reply
            ' arrives through DataReceived into txtDataReceived.
            SerialPort1.Write("Communication received from " & ComboPort.SelectedItem & ". " & vbCrLf & "The port is functioning correctly.")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' DataReceived runs on a thread-pool thread, so the text box and Label1 must only be
        ' touched through BeginInvoke, which queues updateTextBox for the UI thread without
        ' waiting, so closing the port on the UI thread cannot deadlock with this handler.
        txtDataReceived.BeginInvoke(New myDelegate(AddressOf updateTextBox))
    End Sub

    ''' <summary>
    ''' A parameterless signature matching updateTextBox, so that BeginInvoke can queue it.
    ''' </summary>
    Delegate Sub myDelegate()

    ''' <summary>
    ''' Runs on the UI thread. The codes are tested in a fixed order and the first match wins, with
    ''' channel 4 tested last; if nothing matches, Label1 is left unchanged.
    ''' </summary>
    Public Sub updateTextBox()
        Dim cmdString As String

        With txtDataReceived
            ' Replies are appended, not replaced, so a code split across two reads (e.g. "N" then
            ' "1") is still found. Each button clears the box before sending, so an earlier reply
            ' cannot match again. A port closed before this ran has nothing left to read.
            If SerialPort1.IsOpen Then .AppendText(SerialPort1.ReadExisting())
        End With
        cmdString = txtDataReceived.Text

        ' Example: for a box holding "F2" plus CRLF, the tests for N1, N2, N3 and F1 fail and the
        ' F2 test sets the cooling OFF text. If the box holds both "N1" and "F1", Label1 shows ON
        ' because N1 is tested first.
        If cmdString.IndexOf("N1") <> -1 Then
            Label1.Text = "Message received from controller: Heating channel ON"
        ElseIf cmdString.IndexOf("N2") <> -1 Then
            Label1.Text = "Message received from controller: Cooling channel ON"
        ElseIf cmdString.IndexOf("N3") <> -1 Then
            Label1.Text = "Message received from controller: Misting channel ON"
        ElseIf cmdString.IndexOf("F1") <> -1 Then
            Label1.Text = "Message received from controller: Heating channel OFF"
        ElseIf cmdString.IndexOf("F2") <> -1 Then
            Label1.Text = "Message received from controller: Cooling channel OFF"
        ElseIf cmdString.IndexOf("F3") <> -1 Then
            Label1.Text = "Message received from controller: Misting channel OFF"
        ElseIf cmdString.IndexOf("N4") <> -1 Then
            Label1.Text = "Message received from controller: Heating 2 channel ON"
        ElseIf cmdString.IndexOf("F4") <> -1 Then
            Label1.Text = "Message received from controller: Heating 2 channel OFF"
        End If
    End Sub

    ''' <summary>
    ''' Closing is needed before choosing another port, because SerialPort does not allow PortName
    ''' to change while the port is open.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        SerialPort1.Close()
    End Sub

    ''' <summary>
    ''' The settings are fixed at 9600 baud, 8 data bits, no parity and one stop bit. With no port
    ''' selected, or with the port already open, setting PortName or calling Open throws, and the
    ''' error goes to the message box.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            With SerialPort1
                .PortName = ComboPort.SelectedItem
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One
            End With
            Call SerialPort1.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "Old calibration functions"

    ''' <summary>
    ''' Closing raises Form2_FormClosing, so this button also saves all settings.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

#End Region

#Region "email functions"

    ''' <summary>
    ''' Saves straight away rather than waiting for SaveChanges, so this choice persists even if
    ''' SaveChanges fails on a bad number.
    ''' </summary>
    Private Sub chkEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEmail.CheckedChanged
        'this control whether the out of range email sheet is sent
        If chkEmail.Checked = True Then
            Settings1.Default.EmailActive = True
        Else
            Settings1.Default.EmailActive = False
        End If
        Settings1.Default.Save()
    End Sub

    ''' <summary>
    ''' The test uses the current box contents, not the saved settings, so edits can be tried before
    ''' the form is closed. Success updates Label1 and shows a message box, while failure only
    ''' updates Label1.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        'this button triggers the test email
        Try
            Dim username As String
            username = mailAddress.Text
            Dim passwdtemp As String
            Dim theMailServer As String = mailServer.Text
            passwdtemp = mailPassword.Text

            Dim Mail As Net.Mail.MailMessage = New Net.Mail.MailMessage
            ' MailAddress throws on an empty or malformed address, which ends the test in the
            ' Catch block before anything is sent.
            Mail.From = New MailAddress(username)
            Dim destinationaddress As String = mailDestinationAddress.Text
            Mail.To.Add(New MailAddress(destinationaddress))

            Mail.Subject = "MOIST ROOM TEST"
            Mail.Body = "Test message from Moist Room Controller [Notification]. Notification Email is working properly."
            ' Port 25 is fixed, and the connection is encrypted (STARTTLS) before the login is
            ' sent, so the server must offer STARTTLS on that port.
            Dim SmtpMail As Net.Mail.SmtpClient = New Net.Mail.SmtpClient(theMailServer, 25)
            SmtpMail.EnableSsl = True
            Dim Credential As Net.NetworkCredential = New Net.NetworkCredential(username, passwdtemp)
            SmtpMail.Credentials = Credential
            SmtpMail.Send(Mail)

            Me.Label1.Text = "Test email sent."

            MessageBox.Show("Test email sent.")
        Catch ex As Exception
            Me.Label1.Text = "Error: " & ex.Message
        End Try

    End Sub

#End Region

#Region "save changes to the settings when moduel window is closed or buttons are pressed"

    Private Sub Form2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' SaveChanges runs on every close, whether from Save and Close or the window's close box.
        ' A box that holds no number stops the save; the window still closes.
        Try
            SaveChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Values are assigned in order and written to disk only by the Save at the end. If CDec or
    ''' CInt throws on text such as "" or "abc", the values assigned before that line remain in
    ''' Settings1.Default in memory. They are then written by the next Save, for example the one in
    ''' chkEmail_CheckedChanged.
    ''' </summary>
    Private Sub SaveChanges()
        'this is the default page save button that saves all changes. 

        Settings1.Default.M_Correction1 = CDec(tM_correct.Text)
        Settings1.Default.H_Correction1 = CDec(tH_correct.Text)

        Settings1.Default.M_Correction2 = CDec(tM_correct2.Text)
        Settings1.Default.H_Correction2 = CDec(tH_correct2.Text)

        Settings1.Default.M_Correction3 = CDec(tM_correct3.Text)
        Settings1.Default.H_Correction3 = CDec(tH_correct3.Text)

        ' The fourth pair is parsed even when hidden; its boxes keep their loaded values, so they
        ' normally still hold numbers.
        Settings1.Default.M_Correction4 = CDec(tM_correct4.Text)
        Settings1.Default.H_Correction4 = CDec(tH_correct4.Text)


        If chkEmail.Checked = True Then
            Settings1.Default.EmailActive = True
        Else
            Settings1.Default.EmailActive = False
        End If
        If cbErrorEmail.Checked = True Then
            Settings1.Default.EmailError = True
        Else
            Settings1.Default.EmailError = False
        End If

        Settings1.Default.EmailAddress = mailAddress.Text
        Settings1.Default.EmailPassword = mailPassword.Text
        Settings1.Default.EmailServer = mailServer.Text
        Settings1.Default.EmailDestinationAddress = mailDestinationAddress.Text
        Settings1.Default.emailTupper1 = CDec(mailTupper.Text)
        Settings1.Default.emailTlower1 = CDec(mailTlower.Text)
        Settings1.Default.emailHupper1 = CDec(mailHupper.Text)
        Settings1.Default.emailHlower1 = CDec(mailHlower.Text)

        Settings1.Default.emailTupper2 = CDec(mailTupper2.Text)
        Settings1.Default.emailTlower2 = CDec(mailTlower2.Text)
        Settings1.Default.emailHupper2 = CDec(mailHupper2.Text)
        Settings1.Default.emailHlower2 = CDec(mailHlower2.Text)

        Settings1.Default.emailTupper3 = CDec(mailTupper3.Text)
        Settings1.Default.emailTlower3 = CDec(mailTlower3.Text)
        Settings1.Default.emailHupper3 = CDec(mailHupper3.Text)
        Settings1.Default.emailHlower3 = CDec(mailHlower3.Text)

        If CheckRemote.Checked = True Then
            Settings1.Default.REMOTE_ON = True
        Else
            Settings1.Default.REMOTE_ON = False
        End If
        Settings1.Default.REMOTE_DataSource = trServer.Text
        Settings1.Default.REMOTE_Database = trDatabase.Text
        Settings1.Default.REMOTE_UserID = trUserid.Text
        Settings1.Default.REMOTE_Password = trPassword.Text
        Settings1.Default.REMOTE_Port = trPort.Text
        If RadioSQLServer.Checked Then
            Settings1.Default.REMOTE_DatabaseTpye = "SQLServer"
        Else
            Settings1.Default.REMOTE_DatabaseTpye = "DB2"
        End If
        Settings1.Default.REMOTE_Room1 = trRoom1.Text
        Settings1.Default.REMOTE_Room2 = trRoom2.Text
        Settings1.Default.REMOTE_Room3 = trRoom3.Text

        If CheckComboRoom.Checked = True Then
            Settings1.Default.ComboRoomEnabled = True

        Else
            Settings1.Default.ComboRoomEnabled = False

        End If
        Settings1.Default.ComboRoomTolerance = tComboRoom.Text

        Settings1.Default.USBPorts = tUSBcount.Text

        'set the correcte settings for the new 4 plug option
        If Check4Plug.Checked = True Then
            Settings1.Default.FourPlugControll = True
            Settings1.Default.Channel2Active = False
            Settings1.Default.Channel3Active = False
            FourthOutletEnabled = True
        Else
            Settings1.Default.FourPlugControll = False
            FourthOutletEnabled = False
        End If
        If rbModeAuto1.Checked Then
            Settings1.Default.ModeSelect1 = "Auto"
        Else
            Settings1.Default.ModeSelect1 = "Cycle"
        End If
        If rbModeAuto2.Checked Then
            Settings1.Default.ModeSelect2 = "Auto"
        Else
            Settings1.Default.ModeSelect2 = "Cycle"
        End If
        If rbModeAuto3.Checked Then
            Settings1.Default.ModeSelect3 = "Auto"
        Else
            Settings1.Default.ModeSelect3 = "Cycle"
        End If

        'want to save the polling options now
        If rbPollAlt.Checked Then
            Settings1.Default.PollTimerEnabled = True
            Settings1.Default.PollFrequency_m = CInt(tbPollFreq.Text)
        Else
            Settings1.Default.PollTimerEnabled = False
        End If

        Settings1.Default.Save()

    End Sub
    ''' <summary>
    ''' Checking four-plug forces CheckComboRoom on, but clearing it leaves combo room alone.
    ''' Together with CheckComboRoom_CheckedChanged, this means four-plug mode is never left on
    ''' while combo room is off. No loop arises, because each handler changes the other box only in
    ''' a direction that does not trigger a change back.
    ''' </summary>
    Private Sub Check4Plug_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check4Plug.CheckedChanged
        If Check4Plug.Checked Then
            RadioButton4.Visible = True
            FourthOutletEnabled = True
            CheckComboRoom.Checked = True
            tM_correct4.Visible = True
            tH_correct4.Visible = True
            Label33.Visible = True
            Label34.Visible = True
        Else
            RadioButton4.Visible = False
            FourthOutletEnabled = False
            tM_correct4.Visible = False
            tH_correct4.Visible = False
            Label33.Visible = False
            Label34.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Clearing combo room clears four-plug, which runs the hiding branch of
    ''' Check4Plug_CheckedChanged.
    ''' </summary>
    Private Sub CheckComboRoom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckComboRoom.CheckedChanged
        If CheckComboRoom.Checked <> True Then
            Check4Plug.Checked = False
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Like chkEmail, saves at once, independent of SaveChanges.
    ''' </summary>
    Private Sub cbErrorEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbErrorEmail.CheckedChanged
        'this controls if the error email thing is activated
        If cbErrorEmail.Checked = True Then
            Settings1.Default.EmailError = True
        Else
            Settings1.Default.EmailError = False
        End If
        Settings1.Default.Save()
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until frmMode closes, with this form as its owner.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim newForm As New frmMode
        newForm.ShowDialog(Me)
    End Sub

    Private Sub tbPollFreq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPollFreq.KeyPress
        ' Blocks every key except those IsNumeric accepts, Backspace and "."; a typed decimal
        ' point is later rounded away by CInt in SaveChanges.
        e.Handled = Not (IsNumeric(e.KeyChar) Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ".")
    End Sub

    ''' <summary>
    ''' Also runs when the user picks rbPollAtRead, which clears rbPollAlt, so both modes save at
    ''' once. Entering alternate mode refills tbPollFreq from the saved frequency, replacing any
    ''' text that had been typed.
    ''' </summary>
    Private Sub rbPollAlt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPollAlt.CheckedChanged
        'sets the poll option now
        If rbPollAlt.Checked Then
            Settings1.Default.PollTimerEnabled = True
            Settings1.Default.Save()
            tbPollFreq.Visible = True
            tbPollFreq.Text = Settings1.Default.PollFrequency_m.ToString
        Else
            Settings1.Default.PollTimerEnabled = False
            Settings1.Default.Save()
            tbPollFreq.Visible = False
        End If
    End Sub
End Class
