' Logs sensor readings to a comma-separated file, lets the user pick or create that file, sends
' alert email over SMTP, and switches heat, cooling and mist outputs by writing short text
' commands to serial ports. Settings1.Default is the shared store: it holds the log file path, the
' per-channel active flags, the email account and the remote-recording switch, and the file
' buttons must set the path before RecordReadings can append to it. Each relay routine closes its
' port, reconfigures it from the matching ComboPort box, opens it for one write and closes it
' again, so no port stays open between commands. Channel 1 uses SerialPort1 and ComboPort1,
' channel 2 SerialPort2 and ComboPort2, and channel 3 SerialPort3 and ComboPort3. Every routine
' reports its outcome twice: it appends a line to the running log in tboxMessage and replaces
' tboxMessage2 with only the latest line.
Imports System.Data.OleDb

Imports System.IO.Ports
Imports System.Math
Imports MoistRoom2.ReadTempHumidSender_m
Imports System.IO
Imports System.DateTime
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the four email settings fresh on every call, so edited settings apply to the next
    ''' message without a restart. A malformed address, a refused connection or a failed login all
    ''' throw into the Catch. There they are only shown as Error 9, and the caller is never told
    ''' whether the mail went out.
    ''' </summary>
    Private Sub ExecuteEmail(ByVal EmailMessage As String, ByVal Subject As String)

        Try
            Dim senderAddress As String
            senderAddress = Settings1.Default.EmailAddress

            Dim senderPassword As String
            senderPassword = Settings1.Default.EmailPassword

            Dim server As String
            server = Settings1.Default.EmailServer

            Dim destinationAddress As String
            destinationAddress = Settings1.Default.EmailDestinationAddress


            ' There is a single recipient, taken from the destination setting, and the subject and
            ' body are passed in unchanged by the caller.
            Dim email As New System.Net.Mail.MailMessage
            email.From = New System.Net.Mail.MailAddress(senderAddress)
            email.To.Add(New System.Net.Mail.MailAddress(destinationAddress))
            email.Subject = Subject
            email.Body = EmailMessage

            ' Create an instance of the mail client, and point it at the configured smtp gateway.
            Dim mailClient As New System.Net.Mail.SmtpClient(server, 25)
            ' The sender address doubles as the login user name. The port is fixed at 25, and the
            ' connection is encrypted (STARTTLS) before the login is sent.
            mailClient.EnableSsl = True
            ' The same sender address built into the From field is reused here as the credential
            ' user name.
            Dim SendTextPass As New Net.NetworkCredential(senderAddress, senderPassword)
            mailClient.Credentials = SendTextPass

            ' it's time to send the email.
            mailClient.Send(email)

            ' Both success lines go into the log. tboxMessage2 ends up showing only the 9b text,
            ' because the second assignment replaces the first.
            tboxMessage.Text &= "Msg 9: Out of range email sent." & vbCrLf

            tboxMessage2.Text = "Msg 9: Out of range email sent."
            tboxMessage.Text &= "Msg 9b: Email sent successfully" & vbCrLf

            tboxMessage2.Text = "Msg 9b: Email sent successfully"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 9: " & ex.Message & vbCrLf
            tboxMessage2.Text = "Error Code 9: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Picks an existing file to keep appending to. Opening a StreamReader on the chosen path acts
    ''' as the check that the file can be opened. If the constructor throws, the saved path is left
    ''' unchanged and Error 10 is shown instead of Msg 10.
    ''' </summary>
    Private Sub butFileAppend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFileAppend.Click
        Try

            ' Each description and pattern form a pair separated by bars, and the dialog lists the
            ' pairs in this order.
            OpenFileDialog1.Filter = "Text (*.TXT)|*.TXT|Doc (*.DOC)|*.CSV|Comma delimited (*.CSV)|*.CSV|Excel (*.XLS)|*.XLS|All files (*.*)|*.*"
            ' The dialog's return value is not checked, so the path is whatever FileName holds
            ' once the dialog closes.
            OpenFileDialog1.ShowDialog()
            Dim objReader As New System.IO.StreamReader(OpenFileDialog1.FileName)
            ' Failures while saving the setting are swallowed by the empty Catch, so Msg 10 still
            ' appears. Finally closes the reader in either case, so the file is not left locked.
            Try
                Settings1.Default.File = OpenFileDialog1.FileName
                Settings1.Default.Save()
                labFile.Text = OpenFileDialog1.FileName
            Catch

            Finally
                objReader.Close()
            End Try
            tboxMessage.Text &= "Msg 10: Appended filepath established successfully" & vbCrLf
            tboxMessage2.Text = "Msg 10: Appended filepath established successfully"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 10: " & ex.Message & vbCrLf
            tboxMessage2.Text = "Error Code 10: " & ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Starts a new log file. Opening in Output mode creates the file, or truncates an existing one
    ''' to zero length, so choosing an existing file empties it before any readings are added.
    ''' </summary>
    Private Sub butFileNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFileNew.Click

        Try
            SaveFileDialog1.Filter = "Text (*.TXT)|*.TXT|Doc (*.DOC)|*.CSV|Comma delimited (*.CSV)|*.CSV|Excel (*.XLS)|*.XLS|All files (*.*)|*.*"
            ' A cancelled dialog keeps the previous file, untouched.
            If SaveFileDialog1.ShowDialog() = DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
                ' File number 1 is held only long enough to create the file. FileClose releases it
                ' straight away, and RecordReadings later opens the file by path through its own
                ' writer.
                FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
                Settings1.Default.File = SaveFileDialog1.FileName
                Settings1.Default.Save()
                labFile.Text = SaveFileDialog1.FileName
                FileClose(1)
            End If
            tboxMessage.Text &= "Msg 11: New filepath established successfully" & vbCrLf
            tboxMessage2.Text = "Msg 11: New filepath established successfully"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 11: " & ex.Message & vbCrLf
            tboxMessage2.Text = "Error Code 11: " & ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Appends one line per call: the date, the time, then a temperature and humidity pair for each
    ''' active channel, in channel order 1, 2, 3. For example, with channels 1 and 3 active and
    ''' labels showing 72.1 and 55 and 70.4 and 60, the line is the date, the time, then ", 72.1,
    ''' 55, 70.4, 60". The column count follows the active flags, so switching a channel on or off
    ''' changes the layout of later lines in the same file.
    ''' </summary>
    Private Sub RecordReadings()
        ' Clears the on-screen log once it passes 220 lines, which keeps the text box from growing
        ' without bound.
        If tboxMessage.Lines.Length > 220 Then tboxMessage.Text = ""

        'Some 1-wire devices are on a separate thread; their freshest data
        'may be available before or after the foreground thread reads
        'their last data. This could cause a discrepancy between the
        'timestamp of a channel vs. another on the screen. This slight
        'discrepancy may be seen in the recorded file, as the same channel
        'may be recorded more than once at the same time. Accepting it is
        'easier than correcting the designs to prevent it.

        Dim ChanReadings As String

        ' ChanReadings starts as Nothing. VB's & operator treats Nothing as an empty string, so
        ' the first append works, and with no channel active the line holds only the date and
        ' time.
        Try
            'If Channel 1 is active, record temp and humidity to the csv file

            If Settings1.Default.Channel1Active = True Then
                ' The values are copied as the label text currently shows them, not re-read from
                ' the sensors, so any units or formatting in the labels go into the file.
                ChanReadings &= ", " & lblCurrentTemp1.Text & _
                                ", " & lblCurrentHumidity1.Text
            End If

            If Settings1.Default.Channel2Active = True Then
                ChanReadings &= ", " & lblCurrentTemp2.Text & _
                                ", " & lblCurrentHumidity2.Text
            End If

            If Settings1.Default.Channel3Active = True Then
                ChanReadings &= ", " & lblCurrentTemp3.Text & _
                                ", " & lblCurrentHumidity3.Text
            End If


            'Form the comma-separated message, and save it to the .csv file
            Dim objWriter As New System.IO.StreamWriter(Settings1.Default.File, True)
            ' "M/dd/yyyy" leaves the month unpadded but pads the day, and "h:mm:ss tt" is a
            ' 12-hour clock with an AM or PM designator. The StreamWriter above was opened with
            ' append set to True, so it creates the file when it is missing and otherwise adds to
            ' the end.
            objWriter.WriteLine(Format(Date.Now, "M/dd/yyyy") & ", " & _
                                Format(Date.Now, "h:mm:ss tt") & _
                                ChanReadings)
            ' Closing after each line flushes the data and releases the file, so nothing stays
            ' buffered or locked between recordings.
            objWriter.Close()

            'Record to remote server, if enabled
            If (Settings1.Default.REMOTE_ON = True) Then
                ' The remote copy is attempted only after the local write has succeeded. If the
                ' local write throws, control jumps to Error 13 and the remote call is skipped.
                RecordOnRemoteServer()

            End If

            tboxMessage.Text &= "Msg 13: Readings recorded successfully" & vbCrLf
            tboxMessage2.Text = "Msg 13: Readings recorded successfully"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 13: " & ex.Message & vbCrLf
            tboxMessage2.Text = "Error Code 13: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' The relay routines all share one sequence. The port is closed first, because PortName cannot
    ''' be changed on an open SerialPort. The port name is read from the combo box on each call, so
    ''' choosing another port takes effect on the next command. The line is 9600 baud, 8 data bits,
    ''' no parity and one stop bit. The command is a letter and a digit plus a newline: N in the on
    ''' routines and F in the off routines, with 1 for heat, 2 for cooling, 3 for mist and 4 for the
    ''' fourth output.
    ''' </summary>
    Private Sub TurnHeatOn()

        Try
            If SerialPort1.IsOpen Then SerialPort1.Close()

            With SerialPort1

                .PortName = ComboPort1.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            ' Open, write and close happen together, so the port is free again right after the
            ' command is sent.
            SerialPort1.Open()
            SerialPort1.Write("N1" & vbNewLine)
            SerialPort1.Close()
            ' The heat indicators are shown only after the write has returned. If opening or
            ' writing throws, they keep their previous state and Error 14 is logged.
            pbHeaton1.Visible = True
            lHeaton1.Visible = True

            tboxMessage.Text &= "Msg 14: Ch. 1 Heat turned on" & vbCrLf
            tboxMessage2.Text = "Msg 14: Ch. 1 Heat turned on"
        Catch ex As Exception
            ' Here, and in every relay routine, the error text is ex.ToString, which includes the
            ' stack trace, not just the message used by ExecuteEmail.
            tboxMessage.Text &= "Error Code 14:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 14:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends the same N1 command as TurnHeatOn, but on SerialPort2 with the name from ComboPort2,
    ''' and it drives the channel 2 heat indicators.
    ''' </summary>
    Private Sub TurnHeatOn2()

        Try
            If SerialPort2.IsOpen Then SerialPort2.Close()

            With SerialPort2

                .PortName = ComboPort2.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort2.Open()
            SerialPort2.Write("N1" & vbNewLine)
            SerialPort2.Close()
            pbHeaton2.Visible = True
            lHeaton2.Visible = True

            tboxMessage.Text &= "Msg 15: Ch. 2 Heat turned on" & vbCrLf
            tboxMessage2.Text = "Msg 15: Ch. 2 Heat turned on"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 15:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 15:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends N1 on SerialPort3 with the name from ComboPort3 and shows the channel 3 heat
    ''' indicators.
    ''' </summary>
    Private Sub TurnHeatOn3()

        Try
            If SerialPort3.IsOpen Then SerialPort3.Close()

            With SerialPort3

                .PortName = ComboPort3.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort3.Open()
            SerialPort3.Write("N1" & vbNewLine)
            SerialPort3.Close()
            pbHeaton3.Visible = True
            lHeaton3.Visible = True

            tboxMessage.Text &= "Msg 16: Ch. 3 Heat turned on" & vbCrLf
            tboxMessage2.Text = "Msg 16: Ch. 3 Heat turned on"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 16:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 16:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends F1 on SerialPort1. The heat indicators are hidden only if the write succeeds.
    ''' </summary>
    Private Sub TurnHeatOff()

        Try
            If SerialPort1.IsOpen Then SerialPort1.Close()

            With SerialPort1

                .PortName = ComboPort1.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort1.Open()
            SerialPort1.Write("F1" & vbNewLine)
            SerialPort1.Close()
            pbHeaton1.Visible = False
            lHeaton1.Visible = False

            tboxMessage.Text &= "Msg 17: Ch. 1 Heat turned off" & vbCrLf
            tboxMessage2.Text = "Msg 17: Ch. 1 Heat turned off"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 17:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 17:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends F1 on SerialPort2 and hides the channel 2 heat indicators.
    ''' </summary>
    Private Sub TurnHeatOff2()

        Try
            If SerialPort2.IsOpen Then SerialPort2.Close()

            With SerialPort2

                .PortName = ComboPort2.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort2.Open()
            SerialPort2.Write("F1" & vbNewLine)
            SerialPort2.Close()
            pbHeaton2.Visible = False
            lHeaton2.Visible = False

            tboxMessage.Text &= "Msg 18: Ch. 2 Heat turned off" & vbCrLf
            tboxMessage2.Text = "Msg 18: Ch. 2 Heat turned off"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 18:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 18:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends F1 on SerialPort3 and hides the channel 3 heat indicators.
    ''' </summary>
    Private Sub TurnHeatOff3()

        Try
            If SerialPort3.IsOpen Then SerialPort3.Close()

            With SerialPort3

                .PortName = ComboPort3.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort3.Open()
            SerialPort3.Write("F1" & vbNewLine)
            SerialPort3.Close()
            pbHeaton3.Visible = False
            lHeaton3.Visible = False

            tboxMessage.Text &= "Msg 19: Ch. 3 Heat turned off" & vbCrLf
            tboxMessage2.Text = "Msg 19: Ch. 3 Heat turned off"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 19:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 19:" & ex.ToString
        End Try
    End Sub
    ''' <summary>
    ''' Reuses channel 1's port and port name with the command F4, and hides pbHeaton4 and lHeaton4.
    ''' Any exception is logged under code 17.
    ''' </summary>
    Private Sub TurnHeatOff4()

        Try
            If SerialPort1.IsOpen Then SerialPort1.Close()

            With SerialPort1

                .PortName = ComboPort1.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort1.Open()
            SerialPort1.Write("F4" & vbNewLine)
            SerialPort1.Close()
            pbHeaton4.Visible = False
            lHeaton4.Visible = False

            tboxMessage.Text &= "Msg 17: Ch. 2 Heat turned off" & vbCrLf
            tboxMessage2.Text = "Msg 17: Ch. 2 Heat turned off"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 17:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 17:" & ex.ToString
        End Try
    End Sub
    ''' <summary>
    ''' Sends N4 on SerialPort1, configured from ComboPort1, and shows the fourth heat indicators
    ''' once the write succeeds. Any exception is logged under code 15.
    ''' </summary>
    Private Sub TurnHeatOn4()

        Try
            If SerialPort1.IsOpen Then SerialPort1.Close()

            With SerialPort1

                .PortName = ComboPort1.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort1.Open()
            SerialPort1.Write("N4" & vbNewLine)
            SerialPort1.Close()
            pbHeaton4.Visible = True
            lHeaton4.Visible = True

            tboxMessage.Text &= "Msg 15: Ch. 2 Heat turned on" & vbCrLf
            tboxMessage2.Text = "Msg 15: Ch. 2 Heat turned on"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 15:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 15:" & ex.ToString
        End Try
    End Sub
    ''' <summary>
    ''' Sends N2 on SerialPort1. The cooling indicators for channel 1 appear only after the write
    ''' returns without an exception.
    ''' </summary>
    Private Sub TurnCoolOn()

        Try
            If SerialPort1.IsOpen Then SerialPort1.Close()

            With SerialPort1

                .PortName = ComboPort1.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort1.Open()
            SerialPort1.Write("N2" & vbNewLine)
            SerialPort1.Close()
            pbCoolon1.Visible = True
            lCoolon1.Visible = True

            tboxMessage.Text &= "Msg 20: Ch. 1 Cooling turned on" & vbCrLf
            tboxMessage2.Text = "Msg 20: Ch. 1 Cooling turned on"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 20:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 20:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends N2 on SerialPort2 and shows the channel 2 cooling indicators.
    ''' </summary>
    Private Sub TurnCoolOn2()

        Try
            If SerialPort2.IsOpen Then SerialPort2.Close()

            With SerialPort2

                .PortName = ComboPort2.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort2.Open()
            SerialPort2.Write("N2" & vbNewLine)
            SerialPort2.Close()
            pbCoolon2.Visible = True
            lCoolon2.Visible = True

            tboxMessage.Text &= "Msg 21: Ch. 2 Cooling turned on" & vbCrLf
            tboxMessage2.Text = "Msg 21: Ch. 2 Cooling turned on"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 21:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 21:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends N2 on SerialPort3 and shows the channel 3 cooling indicators.
    ''' </summary>
    Private Sub TurnCoolOn3()

        Try
            If SerialPort3.IsOpen Then SerialPort3.Close()

            With SerialPort3

                .PortName = ComboPort3.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort3.Open()
            SerialPort3.Write("N2" & vbNewLine)
            SerialPort3.Close()
            pbCoolon3.Visible = True
            lCoolon3.Visible = True

            tboxMessage.Text &= "Msg 22: Ch. 3 Cooling turned on" & vbCrLf
            tboxMessage2.Text = "Msg 22: Ch. 3 Cooling turned on"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 22:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 22:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends F2 on SerialPort1 and hides the channel 1 cooling indicators once the write succeeds.
    ''' </summary>
    Private Sub TurnCoolOff()

        Try
            If SerialPort1.IsOpen Then SerialPort1.Close()

            With SerialPort1

                .PortName = ComboPort1.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort1.Open()
            SerialPort1.Write("F2" & vbNewLine)
            SerialPort1.Close()
            pbCoolon1.Visible = False
            lCoolon1.Visible = False

            tboxMessage.Text &= "Msg 23: Ch. 1 Cooling turned off" & vbCrLf
            tboxMessage2.Text = "Msg 23: Ch. 1 Cooling turned off"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 23:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 23:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends F2 on SerialPort2 and hides the channel 2 cooling indicators.
    ''' </summary>
    Private Sub TurnCoolOff2()


        Try
            If SerialPort2.IsOpen Then SerialPort2.Close()

            With SerialPort2

                .PortName = ComboPort2.Text
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort2.Open()
            SerialPort2.Write("F2" & vbNewLine)
            SerialPort2.Close()
            pbCoolon2.Visible = False
            lCoolon2.Visible = False

            tboxMessage.Text &= "Msg 24: Ch. 2 Cooling turned off" & vbCrLf
            tboxMessage2.Text = "Msg 24: Ch. 2 Cooling turned off"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 24:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 24:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends F2 on SerialPort3 and hides the channel 3 cooling indicators. Any exception is logged
    ''' under code 25.
    ''' </summary>
    Private Sub TurnCoolOff3()

        Try
            If SerialPort3.IsOpen Then SerialPort3.Close()

            With SerialPort3

                .PortName = ComboPort3.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort3.Open()
            SerialPort3.Write("F2" & vbNewLine)
            SerialPort3.Close()
            pbCoolon3.Visible = False
            lCoolon3.Visible = False

            tboxMessage.Text &= "Msg 26: Ch. 3 Cooling turned off" & vbCrLf
            tboxMessage2.Text = "Msg 26: Ch. 3 Cooling turned off"
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 25:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 25:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends N3 on SerialPort1. Unlike the heat and cooling routines, it also sets the form-level
    ''' flag MistOn1, so the mist state is kept as data and not only as indicator visibility.
    ''' </summary>
    Private Sub TurnMistOn()

        Try
            If SerialPort1.IsOpen Then SerialPort1.Close()

            With SerialPort1

                .PortName = ComboPort1.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort1.Open()
            SerialPort1.Write("N3" & vbNewLine)
            SerialPort1.Close()
            ' The flag changes only after the write returns, so a failed open or write leaves
            ' MistOn1 at its previous value.
            MistOn1 = True
            pbMiston1.Visible = True
            lMiston1.Visible = True

            ' Only the log line carries a timestamp. tboxMessage2 shows the message without one.
            tboxMessage.Text &= "Msg 26: Ch. 1 Mist turned on " & DateTime.Now & vbCrLf
            tboxMessage2.Text = "Msg 26: Ch. 1 Mist turned on "
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 26:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 26:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends N3 on SerialPort2, sets MistOn2 and shows the channel 2 mist indicators, all only
    ''' after a successful write.
    ''' </summary>
    Private Sub TurnMistOn2()

        Try
            If SerialPort2.IsOpen Then SerialPort2.Close()

            With SerialPort2

                .PortName = ComboPort2.Text
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort2.Open()
            SerialPort2.Write("N3" & vbNewLine)
            SerialPort2.Close()
            MistOn2 = True
            pbMiston2.Visible = True
            lMiston2.Visible = True

            tboxMessage.Text &= "Msg 27: Ch. 2 Mist turned on " & DateTime.Now & vbCrLf
            tboxMessage2.Text = "Msg 27: Ch. 2 Mist turned on "
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 27:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 27:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends N3 on SerialPort3, sets MistOn3 and shows the channel 3 mist indicators once the write
    ''' succeeds.
    ''' </summary>
    Private Sub TurnMistOn3()

        Try
            If SerialPort3.IsOpen Then SerialPort3.Close()

            With SerialPort3

                .PortName = ComboPort3.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort3.Open()
            SerialPort3.Write("N3" & vbNewLine)
            SerialPort3.Close()
            MistOn3 = True
            pbMiston3.Visible = True
            lMiston3.Visible = True

            tboxMessage.Text &= "Msg 28: Ch. 3 Mist turned on " & DateTime.Now & vbCrLf
            tboxMessage2.Text = "Msg 28: Ch. 3 Mist turned on "
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 28:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 28:" & ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends F3 on SerialPort1, then clears MistOn1 and hides the mist indicators. If the port
    ''' cannot be opened or written, the flag stays True and Error 29 is logged.
    ''' </summary>
    Private Sub TurnMistOff()

        Try
            If SerialPort1.IsOpen Then SerialPort1.Close()

            With SerialPort1

                .PortName = ComboPort1.Text 'Prev, default value: "COM11"
                .BaudRate = 9600
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One

            End With

            SerialPort1.Open()
            SerialPort1.Write("F3" & vbNewLine)
            SerialPort1.Close()
            MistOn1 = False
            pbMiston1.Visible = False
            lMiston1.Visible = False

            tboxMessage.Text &= "Msg 29: Ch. 1 Mist turned off " & DateTime.Now & vbCrLf
            tboxMessage2.Text = "Msg 29: Ch. 1 Mist turned off "
        Catch ex As Exception
            tboxMessage.Text &= "Error Code 29:" & ex.ToString & vbCrLf
            tboxMessage2.Text = "Error Code 29:" & ex.ToString
        End Try
    End Sub


End Class
