<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cbErrorEmail = New System.Windows.Forms.CheckBox
        Me.mailHlower3 = New System.Windows.Forms.TextBox
        Me.mailHupper3 = New System.Windows.Forms.TextBox
        Me.mailTlower3 = New System.Windows.Forms.TextBox
        Me.mailTupper3 = New System.Windows.Forms.TextBox
        Me.mailHlower2 = New System.Windows.Forms.TextBox
        Me.mailHupper2 = New System.Windows.Forms.TextBox
        Me.mailTlower2 = New System.Windows.Forms.TextBox
        Me.mailTupper2 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.chkEmail = New System.Windows.Forms.CheckBox
        Me.mailDestinationAddress = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.mailAddress = New System.Windows.Forms.TextBox
        Me.mailPassword = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.mailServer = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.mailHlower = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.mailHupper = New System.Windows.Forms.TextBox
        Me.mailTlower = New System.Windows.Forms.TextBox
        Me.mailTupper = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.tH_correct4 = New System.Windows.Forms.TextBox
        Me.tM_correct4 = New System.Windows.Forms.TextBox
        Me.tH_correct3 = New System.Windows.Forms.TextBox
        Me.tH_correct2 = New System.Windows.Forms.TextBox
        Me.tH_correct = New System.Windows.Forms.TextBox
        Me.tM_correct3 = New System.Windows.Forms.TextBox
        Me.tM_correct2 = New System.Windows.Forms.TextBox
        Me.tM_correct = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.ComboPort = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.txtDataReceived = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.LabelStatus = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.trPort = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.RadioDB2 = New System.Windows.Forms.RadioButton
        Me.RadioSQLServer = New System.Windows.Forms.RadioButton
        Me.trUserid = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.trPassword = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.trRoom1 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.trDatabase = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.trServer = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.CheckRemote = New System.Windows.Forms.CheckBox
        Me.trRoom2 = New System.Windows.Forms.TextBox
        Me.trRoom3 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.CheckComboRoom = New System.Windows.Forms.CheckBox
        Me.tComboRoom = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Check4Plug = New System.Windows.Forms.CheckBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.tUSBcount = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.rbModeCycle3 = New System.Windows.Forms.RadioButton
        Me.Label37 = New System.Windows.Forms.Label
        Me.rbModeAuto3 = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rbModeCycle2 = New System.Windows.Forms.RadioButton
        Me.Label36 = New System.Windows.Forms.Label
        Me.rbModeAuto2 = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbModeCycle1 = New System.Windows.Forms.RadioButton
        Me.Label35 = New System.Windows.Forms.Label
        Me.rbModeAuto1 = New System.Windows.Forms.RadioButton
        Me.rbPollAtRead = New System.Windows.Forms.RadioButton
        Me.rbPollAlt = New System.Windows.Forms.RadioButton
        Me.tbPollFreq = New System.Windows.Forms.TextBox
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbErrorEmail)
        Me.GroupBox3.Controls.Add(Me.mailHlower3)
        Me.GroupBox3.Controls.Add(Me.mailHupper3)
        Me.GroupBox3.Controls.Add(Me.mailTlower3)
        Me.GroupBox3.Controls.Add(Me.mailTupper3)
        Me.GroupBox3.Controls.Add(Me.mailHlower2)
        Me.GroupBox3.Controls.Add(Me.mailHupper2)
        Me.GroupBox3.Controls.Add(Me.mailTlower2)
        Me.GroupBox3.Controls.Add(Me.mailTupper2)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Controls.Add(Me.chkEmail)
        Me.GroupBox3.Controls.Add(Me.mailDestinationAddress)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.mailAddress)
        Me.GroupBox3.Controls.Add(Me.mailPassword)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.mailServer)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.mailHlower)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.mailHupper)
        Me.GroupBox3.Controls.Add(Me.mailTlower)
        Me.GroupBox3.Controls.Add(Me.mailTupper)
        Me.GroupBox3.Location = New System.Drawing.Point(325, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(282, 302)
        Me.GroupBox3.TabIndex = 59
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Email Notification"
        '
        'cbErrorEmail
        '
        Me.cbErrorEmail.AutoSize = True
        Me.cbErrorEmail.Location = New System.Drawing.Point(15, 25)
        Me.cbErrorEmail.Name = "cbErrorEmail"
        Me.cbErrorEmail.Size = New System.Drawing.Size(175, 17)
        Me.cbErrorEmail.TabIndex = 57
        Me.cbErrorEmail.Text = "Email when Sensor error occurs"
        Me.cbErrorEmail.UseVisualStyleBackColor = True
        '
        'mailHlower3
        '
        Me.mailHlower3.Location = New System.Drawing.Point(237, 146)
        Me.mailHlower3.Name = "mailHlower3"
        Me.mailHlower3.Size = New System.Drawing.Size(33, 20)
        Me.mailHlower3.TabIndex = 56
        '
        'mailHupper3
        '
        Me.mailHupper3.Location = New System.Drawing.Point(237, 124)
        Me.mailHupper3.Name = "mailHupper3"
        Me.mailHupper3.Size = New System.Drawing.Size(33, 20)
        Me.mailHupper3.TabIndex = 55
        '
        'mailTlower3
        '
        Me.mailTlower3.Location = New System.Drawing.Point(237, 102)
        Me.mailTlower3.Name = "mailTlower3"
        Me.mailTlower3.Size = New System.Drawing.Size(33, 20)
        Me.mailTlower3.TabIndex = 54
        '
        'mailTupper3
        '
        Me.mailTupper3.Location = New System.Drawing.Point(237, 80)
        Me.mailTupper3.Name = "mailTupper3"
        Me.mailTupper3.Size = New System.Drawing.Size(33, 20)
        Me.mailTupper3.TabIndex = 53
        '
        'mailHlower2
        '
        Me.mailHlower2.Location = New System.Drawing.Point(193, 146)
        Me.mailHlower2.Name = "mailHlower2"
        Me.mailHlower2.Size = New System.Drawing.Size(33, 20)
        Me.mailHlower2.TabIndex = 52
        '
        'mailHupper2
        '
        Me.mailHupper2.Location = New System.Drawing.Point(193, 124)
        Me.mailHupper2.Name = "mailHupper2"
        Me.mailHupper2.Size = New System.Drawing.Size(33, 20)
        Me.mailHupper2.TabIndex = 51
        '
        'mailTlower2
        '
        Me.mailTlower2.Location = New System.Drawing.Point(193, 102)
        Me.mailTlower2.Name = "mailTlower2"
        Me.mailTlower2.Size = New System.Drawing.Size(33, 20)
        Me.mailTlower2.TabIndex = 50
        '
        'mailTupper2
        '
        Me.mailTupper2.Location = New System.Drawing.Point(193, 80)
        Me.mailTupper2.Name = "mailTupper2"
        Me.mailTupper2.Size = New System.Drawing.Size(33, 20)
        Me.mailTupper2.TabIndex = 49
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(237, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 13)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "Ch. 3"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(193, 64)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 13)
        Me.Label19.TabIndex = 48
        Me.Label19.Text = "Ch. 2"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(150, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 13)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "Ch. 1"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(196, 270)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 46
        Me.Button7.Text = "Test Email"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'chkEmail
        '
        Me.chkEmail.AutoSize = True
        Me.chkEmail.Location = New System.Drawing.Point(15, 51)
        Me.chkEmail.Name = "chkEmail"
        Me.chkEmail.Size = New System.Drawing.Size(143, 17)
        Me.chkEmail.TabIndex = 35
        Me.chkEmail.Text = "Email when out of range:"
        Me.chkEmail.UseVisualStyleBackColor = True
        '
        'mailDestinationAddress
        '
        Me.mailDestinationAddress.Location = New System.Drawing.Point(170, 247)
        Me.mailDestinationAddress.Name = "mailDestinationAddress"
        Me.mailDestinationAddress.Size = New System.Drawing.Size(100, 20)
        Me.mailDestinationAddress.TabIndex = 45
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(40, 206)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(121, 13)
        Me.Label13.TabIndex = 42
        Me.Label13.Text = "Sender Email Password:"
        '
        'mailAddress
        '
        Me.mailAddress.Location = New System.Drawing.Point(169, 181)
        Me.mailAddress.Name = "mailAddress"
        Me.mailAddress.Size = New System.Drawing.Size(100, 20)
        Me.mailAddress.TabIndex = 32
        '
        'mailPassword
        '
        Me.mailPassword.Location = New System.Drawing.Point(170, 203)
        Me.mailPassword.Name = "mailPassword"
        Me.mailPassword.Size = New System.Drawing.Size(100, 20)
        Me.mailPassword.TabIndex = 33
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(42, 150)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(106, 13)
        Me.Label20.TabIndex = 44
        Me.Label20.Text = "Humidity BELOW, %:"
        '
        'mailServer
        '
        Me.mailServer.Location = New System.Drawing.Point(169, 225)
        Me.mailServer.Name = "mailServer"
        Me.mailServer.Size = New System.Drawing.Size(100, 20)
        Me.mailServer.TabIndex = 34
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(45, 106)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(103, 13)
        Me.Label17.TabIndex = 44
        Me.Label17.Text = "Temp BELOW, deg:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(48, 184)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(113, 13)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Sender Email Address:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(40, 128)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(103, 13)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "Humidity ABOVE, %:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(27, 250)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(132, 13)
        Me.Label23.TabIndex = 41
        Me.Label23.Text = "Destination Email Address:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(43, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 13)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "Temp ABOVE, deg:"
        '
        'mailHlower
        '
        Me.mailHlower.Location = New System.Drawing.Point(150, 146)
        Me.mailHlower.Name = "mailHlower"
        Me.mailHlower.Size = New System.Drawing.Size(33, 20)
        Me.mailHlower.TabIndex = 39
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 228)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(154, 13)
        Me.Label14.TabIndex = 43
        Me.Label14.Text = "Email Outgoing (SMTP) Server:"
        '
        'mailHupper
        '
        Me.mailHupper.Location = New System.Drawing.Point(150, 124)
        Me.mailHupper.Name = "mailHupper"
        Me.mailHupper.Size = New System.Drawing.Size(33, 20)
        Me.mailHupper.TabIndex = 38
        '
        'mailTlower
        '
        Me.mailTlower.Location = New System.Drawing.Point(150, 102)
        Me.mailTlower.Name = "mailTlower"
        Me.mailTlower.Size = New System.Drawing.Size(33, 20)
        Me.mailTlower.TabIndex = 37
        '
        'mailTupper
        '
        Me.mailTupper.Location = New System.Drawing.Point(150, 80)
        Me.mailTupper.Name = "mailTupper"
        Me.mailTupper.Size = New System.Drawing.Size(33, 20)
        Me.mailTupper.TabIndex = 36
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(255, 648)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(109, 23)
        Me.Button6.TabIndex = 47
        Me.Button6.Text = "Save and Close"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tH_correct4)
        Me.GroupBox2.Controls.Add(Me.tM_correct4)
        Me.GroupBox2.Controls.Add(Me.tH_correct3)
        Me.GroupBox2.Controls.Add(Me.tH_correct2)
        Me.GroupBox2.Controls.Add(Me.tH_correct)
        Me.GroupBox2.Controls.Add(Me.tM_correct3)
        Me.GroupBox2.Controls.Add(Me.tM_correct2)
        Me.GroupBox2.Controls.Add(Me.tM_correct)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 168)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(301, 256)
        Me.GroupBox2.TabIndex = 56
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Calibration Corrections "
        '
        'tH_correct4
        '
        Me.tH_correct4.Location = New System.Drawing.Point(194, 230)
        Me.tH_correct4.Name = "tH_correct4"
        Me.tH_correct4.Size = New System.Drawing.Size(68, 20)
        Me.tH_correct4.TabIndex = 6
        '
        'tM_correct4
        '
        Me.tM_correct4.Location = New System.Drawing.Point(194, 203)
        Me.tM_correct4.Name = "tM_correct4"
        Me.tM_correct4.Size = New System.Drawing.Size(68, 20)
        Me.tM_correct4.TabIndex = 5
        '
        'tH_correct3
        '
        Me.tH_correct3.Location = New System.Drawing.Point(194, 179)
        Me.tH_correct3.Name = "tH_correct3"
        Me.tH_correct3.Size = New System.Drawing.Size(68, 20)
        Me.tH_correct3.TabIndex = 4
        '
        'tH_correct2
        '
        Me.tH_correct2.Location = New System.Drawing.Point(194, 127)
        Me.tH_correct2.Name = "tH_correct2"
        Me.tH_correct2.Size = New System.Drawing.Size(68, 20)
        Me.tH_correct2.TabIndex = 4
        '
        'tH_correct
        '
        Me.tH_correct.Location = New System.Drawing.Point(194, 75)
        Me.tH_correct.Name = "tH_correct"
        Me.tH_correct.Size = New System.Drawing.Size(68, 20)
        Me.tH_correct.TabIndex = 4
        '
        'tM_correct3
        '
        Me.tM_correct3.Location = New System.Drawing.Point(194, 153)
        Me.tM_correct3.Name = "tM_correct3"
        Me.tM_correct3.Size = New System.Drawing.Size(68, 20)
        Me.tM_correct3.TabIndex = 3
        '
        'tM_correct2
        '
        Me.tM_correct2.Location = New System.Drawing.Point(194, 101)
        Me.tM_correct2.Name = "tM_correct2"
        Me.tM_correct2.Size = New System.Drawing.Size(68, 20)
        Me.tM_correct2.TabIndex = 3
        '
        'tM_correct
        '
        Me.tM_correct.Location = New System.Drawing.Point(194, 49)
        Me.tM_correct.Name = "tM_correct"
        Me.tM_correct.Size = New System.Drawing.Size(68, 20)
        Me.tM_correct.TabIndex = 3
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(36, 233)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(152, 13)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Humidity Correction Ch Heat 2:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(36, 182)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(152, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Humidity Correction Channel 3:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(36, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(152, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Humidity Correction Channel 2:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(36, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Humidity Correction Channel 1:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(16, 206)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(172, 13)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "Temperature Correction Ch Heat 2:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 156)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(172, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Temperature Correction Channel 3:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Temperature Correction Channel 2:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(172, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Temperature Correction Channel 1:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(266, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Value to add to sensor value (use negative to reduce) :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(9, 149)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = ".."
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(155, 9)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 55
        Me.Button5.Text = "Open"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ComboPort
        '
        Me.ComboPort.FormattingEnabled = True
        Me.ComboPort.Location = New System.Drawing.Point(87, 10)
        Me.ComboPort.Name = "ComboPort"
        Me.ComboPort.Size = New System.Drawing.Size(62, 21)
        Me.ComboPort.TabIndex = 49
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(23, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Serial Port:"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(238, 9)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 54
        Me.Button4.Text = "Close"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'txtDataReceived
        '
        Me.txtDataReceived.Location = New System.Drawing.Point(93, 109)
        Me.txtDataReceived.Multiline = True
        Me.txtDataReceived.Name = "txtDataReceived"
        Me.txtDataReceived.Size = New System.Drawing.Size(220, 40)
        Me.txtDataReceived.TabIndex = 53
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(-6, 37)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 52
        Me.Button3.Text = "Loopback"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(301, 66)
        Me.GroupBox1.TabIndex = 50
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Control Box Check"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(238, 15)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(57, 17)
        Me.RadioButton4.TabIndex = 10
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Heat 2"
        Me.RadioButton4.UseVisualStyleBackColor = True
        Me.RadioButton4.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(19, 15)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(62, 17)
        Me.RadioButton1.TabIndex = 7
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Heating"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(87, 15)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(60, 17)
        Me.RadioButton2.TabIndex = 8
        Me.RadioButton2.Text = "Cooling"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(153, 15)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(73, 17)
        Me.RadioButton3.TabIndex = 9
        Me.RadioButton3.Text = "Mist Timer"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(62, 37)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Manual ON"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(167, 37)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Manual OFF"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LabelStatus
        '
        Me.LabelStatus.AutoSize = True
        Me.LabelStatus.ForeColor = System.Drawing.Color.Red
        Me.LabelStatus.Location = New System.Drawing.Point(9, 427)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(16, 13)
        Me.LabelStatus.TabIndex = 60
        Me.LabelStatus.Text = "..."
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.trPort)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.RadioDB2)
        Me.GroupBox4.Controls.Add(Me.RadioSQLServer)
        Me.GroupBox4.Controls.Add(Me.trUserid)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.trPassword)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.trRoom1)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.trDatabase)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.trServer)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.CheckRemote)
        Me.GroupBox4.Location = New System.Drawing.Point(325, 317)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(282, 187)
        Me.GroupBox4.TabIndex = 61
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Remote Logging"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 140)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(123, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "[Avg all active channels]"
        '
        'trPort
        '
        Me.trPort.Location = New System.Drawing.Point(234, 42)
        Me.trPort.Name = "trPort"
        Me.trPort.Size = New System.Drawing.Size(35, 20)
        Me.trPort.TabIndex = 6
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(202, 45)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(26, 13)
        Me.Label31.TabIndex = 5
        Me.Label31.Text = "Port"
        '
        'RadioDB2
        '
        Me.RadioDB2.AutoSize = True
        Me.RadioDB2.Location = New System.Drawing.Point(230, 19)
        Me.RadioDB2.Name = "RadioDB2"
        Me.RadioDB2.Size = New System.Drawing.Size(46, 17)
        Me.RadioDB2.TabIndex = 4
        Me.RadioDB2.TabStop = True
        Me.RadioDB2.Text = "DB2"
        Me.RadioDB2.UseVisualStyleBackColor = True
        '
        'RadioSQLServer
        '
        Me.RadioSQLServer.AutoSize = True
        Me.RadioSQLServer.Location = New System.Drawing.Point(148, 19)
        Me.RadioSQLServer.Name = "RadioSQLServer"
        Me.RadioSQLServer.Size = New System.Drawing.Size(80, 17)
        Me.RadioSQLServer.TabIndex = 3
        Me.RadioSQLServer.TabStop = True
        Me.RadioSQLServer.Text = "SQL Server"
        Me.RadioSQLServer.UseVisualStyleBackColor = True
        '
        'trUserid
        '
        Me.trUserid.Location = New System.Drawing.Point(105, 88)
        Me.trUserid.Name = "trUserid"
        Me.trUserid.Size = New System.Drawing.Size(164, 20)
        Me.trUserid.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(53, 91)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(46, 13)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "User ID:"
        '
        'trPassword
        '
        Me.trPassword.Location = New System.Drawing.Point(105, 111)
        Me.trPassword.Name = "trPassword"
        Me.trPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.trPassword.Size = New System.Drawing.Size(164, 20)
        Me.trPassword.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(43, 114)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 13)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Password:"
        '
        'trRoom1
        '
        Me.trRoom1.Location = New System.Drawing.Point(223, 133)
        Me.trRoom1.Name = "trRoom1"
        Me.trRoom1.Size = New System.Drawing.Size(46, 20)
        Me.trRoom1.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(112, 136)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(105, 13)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "Location ID Number:"
        '
        'trDatabase
        '
        Me.trDatabase.Location = New System.Drawing.Point(105, 65)
        Me.trDatabase.Name = "trDatabase"
        Me.trDatabase.Size = New System.Drawing.Size(165, 20)
        Me.trDatabase.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 68)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 13)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Database Name:"
        '
        'trServer
        '
        Me.trServer.Location = New System.Drawing.Point(105, 42)
        Me.trServer.Name = "trServer"
        Me.trServer.Size = New System.Drawing.Size(89, 20)
        Me.trServer.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(45, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Server IP:"
        '
        'CheckRemote
        '
        Me.CheckRemote.AutoSize = True
        Me.CheckRemote.Location = New System.Drawing.Point(6, 19)
        Me.CheckRemote.Name = "CheckRemote"
        Me.CheckRemote.Size = New System.Drawing.Size(140, 17)
        Me.CheckRemote.TabIndex = 0
        Me.CheckRemote.Text = "Enable Remote Logging"
        Me.CheckRemote.UseVisualStyleBackColor = True
        '
        'trRoom2
        '
        Me.trRoom2.Location = New System.Drawing.Point(228, 427)
        Me.trRoom2.Name = "trRoom2"
        Me.trRoom2.Size = New System.Drawing.Size(46, 20)
        Me.trRoom2.TabIndex = 2
        Me.trRoom2.Visible = False
        '
        'trRoom3
        '
        Me.trRoom3.Location = New System.Drawing.Point(261, 424)
        Me.trRoom3.Name = "trRoom3"
        Me.trRoom3.Size = New System.Drawing.Size(46, 20)
        Me.trRoom3.TabIndex = 2
        Me.trRoom3.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(129, 427)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(145, 13)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "Channel/Room 3 Number ID:"
        Me.Label28.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(96, 421)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(145, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Channel/Room 2 Number ID:"
        Me.Label27.Visible = False
        '
        'CheckComboRoom
        '
        Me.CheckComboRoom.AutoSize = True
        Me.CheckComboRoom.Location = New System.Drawing.Point(9, 51)
        Me.CheckComboRoom.Name = "CheckComboRoom"
        Me.CheckComboRoom.Size = New System.Drawing.Size(157, 17)
        Me.CheckComboRoom.TabIndex = 62
        Me.CheckComboRoom.Text = "Controll Channel 2 to within:"
        Me.CheckComboRoom.UseVisualStyleBackColor = True
        '
        'tComboRoom
        '
        Me.tComboRoom.Location = New System.Drawing.Point(164, 48)
        Me.tComboRoom.MaxLength = 3
        Me.tComboRoom.Name = "tComboRoom"
        Me.tComboRoom.Size = New System.Drawing.Size(33, 20)
        Me.tComboRoom.TabIndex = 63
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(202, 52)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(91, 13)
        Me.Label29.TabIndex = 64
        Me.Label29.Text = "deg. of Channel 1"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Check4Plug)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.tComboRoom)
        Me.GroupBox5.Controls.Add(Me.CheckComboRoom)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Location = New System.Drawing.Point(14, 443)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(299, 98)
        Me.GroupBox5.TabIndex = 65
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "(2) Two Controllers in (1) One  Room"
        '
        'Check4Plug
        '
        Me.Check4Plug.AutoSize = True
        Me.Check4Plug.Location = New System.Drawing.Point(9, 74)
        Me.Check4Plug.Name = "Check4Plug"
        Me.Check4Plug.Size = New System.Drawing.Size(256, 17)
        Me.Check4Plug.TabIndex = 70
        Me.Check4Plug.Text = "Controller Option, Ch 1 Heat 2 (Four outlets Ch 1)"
        Me.Check4Plug.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(11, 26)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(153, 13)
        Me.Label30.TabIndex = 65
        Me.Label30.Text = "Sliding Setpoint Scale for Ch. 2"
        '
        'tUSBcount
        '
        Me.tUSBcount.Location = New System.Drawing.Point(278, 545)
        Me.tUSBcount.Name = "tUSBcount"
        Me.tUSBcount.Size = New System.Drawing.Size(33, 20)
        Me.tUSBcount.TabIndex = 66
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(152, 548)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(129, 13)
        Me.Label32.TabIndex = 67
        Me.Label32.Text = "No. of USB Ports to scan:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Button8)
        Me.GroupBox6.Controls.Add(Me.Panel3)
        Me.GroupBox6.Controls.Add(Me.Panel2)
        Me.GroupBox6.Controls.Add(Me.Panel1)
        Me.GroupBox6.Location = New System.Drawing.Point(325, 510)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(282, 115)
        Me.GroupBox6.TabIndex = 68
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Heat/Cool Control Modes"
        '
        'Button8
        '
        Me.Button8.Image = My.Resources.Resources.question
        Me.Button8.Location = New System.Drawing.Point(240, 9)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(36, 23)
        Me.Button8.TabIndex = 3
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.rbModeCycle3)
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Controls.Add(Me.rbModeAuto3)
        Me.Panel3.Location = New System.Drawing.Point(6, 86)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(270, 24)
        Me.Panel3.TabIndex = 2
        '
        'rbModeCycle3
        '
        Me.rbModeCycle3.AutoSize = True
        Me.rbModeCycle3.Location = New System.Drawing.Point(185, 2)
        Me.rbModeCycle3.Name = "rbModeCycle3"
        Me.rbModeCycle3.Size = New System.Drawing.Size(51, 17)
        Me.rbModeCycle3.TabIndex = 2
        Me.rbModeCycle3.Text = "Cycle"
        Me.rbModeCycle3.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(18, 2)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(65, 13)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Ch. 3 Mode:"
        '
        'rbModeAuto3
        '
        Me.rbModeAuto3.AutoSize = True
        Me.rbModeAuto3.Checked = True
        Me.rbModeAuto3.Location = New System.Drawing.Point(91, 2)
        Me.rbModeAuto3.Name = "rbModeAuto3"
        Me.rbModeAuto3.Size = New System.Drawing.Size(88, 17)
        Me.rbModeAuto3.TabIndex = 1
        Me.rbModeAuto3.TabStop = True
        Me.rbModeAuto3.Text = "Auto (default)"
        Me.rbModeAuto3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbModeCycle2)
        Me.Panel2.Controls.Add(Me.Label36)
        Me.Panel2.Controls.Add(Me.rbModeAuto2)
        Me.Panel2.Location = New System.Drawing.Point(6, 61)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(270, 24)
        Me.Panel2.TabIndex = 2
        '
        'rbModeCycle2
        '
        Me.rbModeCycle2.AutoSize = True
        Me.rbModeCycle2.Location = New System.Drawing.Point(185, 2)
        Me.rbModeCycle2.Name = "rbModeCycle2"
        Me.rbModeCycle2.Size = New System.Drawing.Size(51, 17)
        Me.rbModeCycle2.TabIndex = 2
        Me.rbModeCycle2.Text = "Cycle"
        Me.rbModeCycle2.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(18, 2)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 13)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Ch. 2 Mode:"
        '
        'rbModeAuto2
        '
        Me.rbModeAuto2.AutoSize = True
        Me.rbModeAuto2.Checked = True
        Me.rbModeAuto2.Location = New System.Drawing.Point(91, 2)
        Me.rbModeAuto2.Name = "rbModeAuto2"
        Me.rbModeAuto2.Size = New System.Drawing.Size(88, 17)
        Me.rbModeAuto2.TabIndex = 1
        Me.rbModeAuto2.TabStop = True
        Me.rbModeAuto2.Text = "Auto (default)"
        Me.rbModeAuto2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbModeCycle1)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.rbModeAuto1)
        Me.Panel1.Location = New System.Drawing.Point(6, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(270, 24)
        Me.Panel1.TabIndex = 2
        '
        'rbModeCycle1
        '
        Me.rbModeCycle1.AutoSize = True
        Me.rbModeCycle1.Location = New System.Drawing.Point(185, 0)
        Me.rbModeCycle1.Name = "rbModeCycle1"
        Me.rbModeCycle1.Size = New System.Drawing.Size(51, 17)
        Me.rbModeCycle1.TabIndex = 2
        Me.rbModeCycle1.Text = "Cycle"
        Me.rbModeCycle1.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(18, 2)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(65, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Ch. 1 Mode:"
        '
        'rbModeAuto1
        '
        Me.rbModeAuto1.AutoSize = True
        Me.rbModeAuto1.Checked = True
        Me.rbModeAuto1.Location = New System.Drawing.Point(91, 0)
        Me.rbModeAuto1.Name = "rbModeAuto1"
        Me.rbModeAuto1.Size = New System.Drawing.Size(88, 17)
        Me.rbModeAuto1.TabIndex = 1
        Me.rbModeAuto1.TabStop = True
        Me.rbModeAuto1.Text = "Auto (default)"
        Me.rbModeAuto1.UseVisualStyleBackColor = True
        '
        'rbPollAtRead
        '
        Me.rbPollAtRead.AutoSize = True
        Me.rbPollAtRead.Location = New System.Drawing.Point(40, 578)
        Me.rbPollAtRead.Name = "rbPollAtRead"
        Me.rbPollAtRead.Size = New System.Drawing.Size(171, 17)
        Me.rbPollAtRead.TabIndex = 70
        Me.rbPollAtRead.TabStop = True
        Me.rbPollAtRead.Text = "Poll Sensor(s) at each Reading"
        Me.rbPollAtRead.UseVisualStyleBackColor = True
        '
        'rbPollAlt
        '
        Me.rbPollAlt.AutoSize = True
        Me.rbPollAlt.Location = New System.Drawing.Point(40, 602)
        Me.rbPollAlt.Name = "rbPollAlt"
        Me.rbPollAlt.Size = New System.Drawing.Size(215, 17)
        Me.rbPollAlt.TabIndex = 71
        Me.rbPollAlt.TabStop = True
        Me.rbPollAlt.Text = "Alternate Poll Sensor(s)  Frequency, min:"
        Me.rbPollAlt.UseVisualStyleBackColor = True
        '
        'tbPollFreq
        '
        Me.tbPollFreq.Location = New System.Drawing.Point(257, 601)
        Me.tbPollFreq.Name = "tbPollFreq"
        Me.tbPollFreq.Size = New System.Drawing.Size(58, 20)
        Me.tbPollFreq.TabIndex = 72
        Me.tbPollFreq.Visible = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 683)
        Me.Controls.Add(Me.tbPollFreq)
        Me.Controls.Add(Me.rbPollAlt)
        Me.Controls.Add(Me.rbPollAtRead)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.tUSBcount)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.LabelStatus)
        Me.Controls.Add(Me.trRoom2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.trRoom3)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ComboPort)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.txtDataReceived)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Utilities"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents mailHlower3 As System.Windows.Forms.TextBox
    Friend WithEvents mailHupper3 As System.Windows.Forms.TextBox
    Friend WithEvents mailTlower3 As System.Windows.Forms.TextBox
    Friend WithEvents mailTupper3 As System.Windows.Forms.TextBox
    Friend WithEvents mailHlower2 As System.Windows.Forms.TextBox
    Friend WithEvents mailHupper2 As System.Windows.Forms.TextBox
    Friend WithEvents mailTlower2 As System.Windows.Forms.TextBox
    Friend WithEvents mailTupper2 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents chkEmail As System.Windows.Forms.CheckBox
    Friend WithEvents mailDestinationAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents mailAddress As System.Windows.Forms.TextBox
    Friend WithEvents mailPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents mailServer As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents mailHlower As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents mailHupper As System.Windows.Forms.TextBox
    Friend WithEvents mailTlower As System.Windows.Forms.TextBox
    Friend WithEvents mailTupper As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tH_correct3 As System.Windows.Forms.TextBox
    Friend WithEvents tH_correct2 As System.Windows.Forms.TextBox
    Friend WithEvents tH_correct As System.Windows.Forms.TextBox
    Friend WithEvents tM_correct3 As System.Windows.Forms.TextBox
    Friend WithEvents tM_correct2 As System.Windows.Forms.TextBox
    Friend WithEvents tM_correct As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ComboPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents txtDataReceived As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckRemote As System.Windows.Forms.CheckBox
    Friend WithEvents trUserid As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents trPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents trDatabase As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents trServer As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents trRoom2 As System.Windows.Forms.TextBox
    Friend WithEvents trRoom3 As System.Windows.Forms.TextBox
    Friend WithEvents trRoom1 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CheckComboRoom As System.Windows.Forms.CheckBox
    Friend WithEvents tComboRoom As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents trPort As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents RadioDB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioSQLServer As System.Windows.Forms.RadioButton
    Friend WithEvents tUSBcount As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Check4Plug As System.Windows.Forms.CheckBox
    Friend WithEvents tH_correct4 As System.Windows.Forms.TextBox
    Friend WithEvents tM_correct4 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cbErrorEmail As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbModeCycle1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents rbModeAuto1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents rbModeCycle3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents rbModeAuto3 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbModeCycle2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents rbModeAuto2 As System.Windows.Forms.RadioButton
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents rbPollAtRead As System.Windows.Forms.RadioButton
    Friend WithEvents rbPollAlt As System.Windows.Forms.RadioButton
    Friend WithEvents tbPollFreq As System.Windows.Forms.TextBox
End Class
