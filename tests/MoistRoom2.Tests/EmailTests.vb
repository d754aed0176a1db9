''' <summary>Alerts, the sensor-error e-mail and the test e-mail, read from the SMTP server's mailbox.</summary>
Public Class EmailTests

    Private Function Mailing() As Settings1
        ' Fresh resets every setting to its default, then this points mail at the SMTP server on
        ' localhost, from the controller address to the ops address.
        Dim s = Fresh()
        ' The SMTP server takes mail only after STARTTLS, and this login only over it.
        s.EmailServer = "localhost" : s.EmailAddress = "controller@example.com" : s.EmailPassword = "moistroom"
        s.EmailDestinationAddress = "ops@example.com"
        ' Channel 1 reads sensor A, which gives the alert and error tests one channel to watch.
        ' Each test then saves its own limits before opening the window.
        s.Channel1Active = True : s.Sensor1 = EntryA : s.RecordingInterval = 0
        s.Save()
        Return s
    End Function

    ''' <summary>Starts control, then leaves the timed readings to the test's own ticks.</summary>
    Private Function Started() As Form1
        Dim f = Open()
        Click(f.Button3)
        ' Button3 starts control, and Timer1 is switched off straight after. From then on a
        ' reading happens only when a test raises OnTick itself.
        f.Timer1.Enabled = False
        Return f
    End Function

    Private Function NewMails(ByVal before As Integer) As List(Of String)
        ' Mails come oldest first, so skipping the count taken before the test leaves only the
        ' mails this test caused.
        Return Mails().Skip(before).ToList()
    End Function

    <Fact>
    Public Sub OutOfRangeAlertIsSentOncePerExcursion()
        Devices("USB1 " & A & " 25.0 60.0")
        With Mailing()
            ' The sensor's 25.0 C is 77 F. That is above the upper warning limit of 75, which
            ' matches the text asserted below.
            .EmailActive = True : .emailTupper1 = 75 : .emailTlower1 = 60 : .emailHupper1 = 100 : .Save()
        End With
        Dim before = Mails().Count
        Dim f = Started()
        Raise(f.Timer1, "OnTick")
        Raise(f.Timer1, "OnTick")
        ' Two ticks above the limit are expected to send exactly one mail for the excursion.
        Assert.True(WaitFor(Function() NewMails(before).Count >= 1))
        Dim first = NewMails(before)
        Assert.Single(first)
        Assert.Contains("Subject: MOIST ROOM OUT OF RANGE", first(0))
        Assert.Contains("temperature [77] is above the upper warning limit of [75]", first(0))
        ' 20.0 C is 68 F, back inside 60..75, which ends the excursion. The 77 F that follows
        ' starts a new one, so a second mail is expected.
        Devices("USB1 " & A & " 20.0 60.0")
        Raise(f.Timer1, "OnTick")
        Devices("USB1 " & A & " 25.0 60.0")
        Raise(f.Timer1, "OnTick")
        Assert.True(WaitFor(Function() NewMails(before).Count >= 2))
        ' Pump(20) gives any extra mail time to land before the count is checked as exactly two.
        Pump(20)
        Assert.Equal(2, NewMails(before).Count)
        Done(f)
    End Sub

    <Fact>
    Public Sub FailedReadingWithoutBackupMailsAndStopsRecording()
        Devices("USB1 " & A & " 20.0 60.0")
        Mailing().EmailError = True
        Dim before = Mails().Count
        Dim f = Started()
        ' An empty devices file makes sensor A's reading fail. With no backup sensor assigned, the
        ' error mail goes out, recording stops and Button3 shows again.
        Devices()
        Raise(f.Timer1, "OnTick")
        Assert.True(WaitFor(Function() NewMails(before).Count >= 1))
        Assert.Contains("Subject: MOIST ROOM RECORDING SHUT DOWN DUE TO SENSOR ERROR", NewMails(before)(0))
        Assert.False(Settings1.Default.IsRecording)
        Assert.True(f.Button3.Visible)
        Done(f)
    End Sub

    <Fact>
    Public Sub UtilitiesTestMailArrives()
        Devices()
        Mailing()
        Dim before = Mails().Count
        Dim f = Open()
        Dim status As String = Nothing
        ' The answer runs while the Utilities window is open. Button7 sends the test mail, its
        ' status is copied out, and Button6 closes the window, so the status can be checked after
        ' PerformClick returns.
        Answer(Of Form2)(Sub(u)
                             Click(u.Button7)
                             status = u.Label1.Text
                             Click(u.Button6)
                         End Sub)
        f.UtilitiesToolStripMenuItem.PerformClick()
        Assert.Equal("Test email sent.", status)
        Assert.True(WaitFor(Function() NewMails(before).Count >= 1))
        Assert.Contains("Subject: MOIST ROOM TEST", NewMails(before)(0))
        Done(f)
    End Sub

    <Fact>
    Public Sub MalformedSenderLogsErrorNineAndSendsNothing()
        Devices("USB1 " & A & " 25.0 60.0")
        With Mailing()
            ' The sender is not a valid address, so the send is expected to fail with Error Code 9
            ' logged and no mail reaching the server.
            .EmailActive = True : .emailTupper1 = 75 : .emailHupper1 = 100 : .EmailAddress = "not an address" : .Save()
        End With
        Dim before = Mails().Count
        Dim f = Started()
        Raise(f.Timer1, "OnTick")
        Assert.Contains("Error Code 9", Log(f))
        ' Pump(20) gives a mail that should not exist time to arrive, so the empty check means
        ' something.
        Pump(20)
        Assert.Empty(NewMails(before))
        Done(f)
    End Sub
End Class
