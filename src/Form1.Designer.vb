Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ListSensors = New System.Windows.Forms.ListBox
        Me.ComboPort2 = New System.Windows.Forms.ComboBox
        Me.ComboPort1 = New System.Windows.Forms.ComboBox
        Me.ComboPort3 = New System.Windows.Forms.ComboBox
        Me.cbox1 = New System.Windows.Forms.CheckBox
        Me.cbox2 = New System.Windows.Forms.CheckBox
        Me.cbox3 = New System.Windows.Forms.CheckBox
        Me.PanelMistSP1 = New System.Windows.Forms.Panel
        Me.tMistSPlow1 = New System.Windows.Forms.TextBox
        Me.tMistSPhigh1 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.lblCurrentHumidity1 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lMode1 = New System.Windows.Forms.Label
        Me.lHeaton1 = New System.Windows.Forms.Label
        Me.rbMistSP1 = New System.Windows.Forms.RadioButton
        Me.lMiston1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.rbMistCont1 = New System.Windows.Forms.RadioButton
        Me.lCoolon1 = New System.Windows.Forms.Label
        Me.labCh1Sensor = New System.Windows.Forms.Label
        Me.rbMistCycle1 = New System.Windows.Forms.RadioButton
        Me.lblCurrentTemp1 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tLower1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.tUpper1 = New System.Windows.Forms.TextBox
        Me.tLoweroff1 = New System.Windows.Forms.TextBox
        Me.PanelMistCycle1 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.tMistOn1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.tMistOff1 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.tUpperoff1 = New System.Windows.Forms.TextBox
        Me.lMode2 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.rbMistSP2 = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.labCh2Sensor = New System.Windows.Forms.Label
        Me.lHeaton2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCurrentHumidity2 = New System.Windows.Forms.Label
        Me.lMiston2 = New System.Windows.Forms.Label
        Me.rbMistCont2 = New System.Windows.Forms.RadioButton
        Me.lblCurrentTemp2 = New System.Windows.Forms.Label
        Me.PanelMistSP2 = New System.Windows.Forms.Panel
        Me.tMistSPlow2 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.tMistSPhigh2 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.rbMistCycle2 = New System.Windows.Forms.RadioButton
        Me.tLoweroff2 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.tUpper2 = New System.Windows.Forms.TextBox
        Me.lCoolon2 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.tUpperoff2 = New System.Windows.Forms.TextBox
        Me.PanelMistCycle2 = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.tMistOn2 = New System.Windows.Forms.TextBox
        Me.tMistOff2 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.tLower2 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.lblCurrentHumidity3 = New System.Windows.Forms.Label
        Me.rbMistSP3 = New System.Windows.Forms.RadioButton
        Me.Label20 = New System.Windows.Forms.Label
        Me.lHeaton3 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblCurrentTemp3 = New System.Windows.Forms.Label
        Me.PanelMistSP3 = New System.Windows.Forms.Panel
        Me.tMistSPlow3 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.tMistSPhigh3 = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.lMiston3 = New System.Windows.Forms.Label
        Me.labCh3Sensor = New System.Windows.Forms.Label
        Me.rbMistCont3 = New System.Windows.Forms.RadioButton
        Me.rbMistCycle3 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.tUpper3 = New System.Windows.Forms.TextBox
        Me.lCoolon3 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.lMode3 = New System.Windows.Forms.Label
        Me.tUpperoff3 = New System.Windows.Forms.TextBox
        Me.PanelMistCycle3 = New System.Windows.Forms.Panel
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.tMistOn3 = New System.Windows.Forms.TextBox
        Me.tMistOff3 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.tLower3 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.tLoweroff3 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.tboxFreq = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.labCountdown = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.labFile = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SerialPort2 = New System.IO.Ports.SerialPort(Me.components)
        Me.SerialPort3 = New System.IO.Ports.SerialPort(Me.components)
        Me.TimerMist = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1a = New System.Windows.Forms.Panel
        Me.btnBU1 = New System.Windows.Forms.Button
        Me.labCh1SensorBU = New System.Windows.Forms.Label
        Me.ckBackupSensor1 = New System.Windows.Forms.CheckBox
        Me.butAddSensor1 = New System.Windows.Forms.Button
        Me.pbMiston1 = New System.Windows.Forms.PictureBox
        Me.pbCoolon1 = New System.Windows.Forms.PictureBox
        Me.pbHeaton1 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel2a = New System.Windows.Forms.Panel
        Me.btnBU2 = New System.Windows.Forms.Button
        Me.labCh2SensorBU = New System.Windows.Forms.Label
        Me.ckBackupSensor2 = New System.Windows.Forms.CheckBox
        Me.pbMiston2 = New System.Windows.Forms.PictureBox
        Me.pbCoolon2 = New System.Windows.Forms.PictureBox
        Me.butAddSensor2 = New System.Windows.Forms.Button
        Me.pbHeaton2 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel3a = New System.Windows.Forms.Panel
        Me.btnBU3 = New System.Windows.Forms.Button
        Me.labCh3SensorBU = New System.Windows.Forms.Label
        Me.ckBackupSensor3 = New System.Windows.Forms.CheckBox
        Me.pbMiston3 = New System.Windows.Forms.PictureBox
        Me.butAddSensor3 = New System.Windows.Forms.Button
        Me.pbCoolon3 = New System.Windows.Forms.PictureBox
        Me.pbHeaton3 = New System.Windows.Forms.PictureBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UtilitiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMoistRoomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tboxMessage = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel4a = New System.Windows.Forms.Panel
        Me.Label52 = New System.Windows.Forms.Label
        Me.lHeaton4 = New System.Windows.Forms.Label
        Me.lblCurrentHumidity4 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.tLoweroff4 = New System.Windows.Forms.TextBox
        Me.lblCurrentTemp4 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.tLower4 = New System.Windows.Forms.TextBox
        Me.labCh4Sensor = New System.Windows.Forms.Label
        Me.tUpperoff4 = New System.Windows.Forms.TextBox
        Me.butAddSensor4 = New System.Windows.Forms.Button
        Me.lMode4 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.pbHeaton4 = New System.Windows.Forms.PictureBox
        Me.tUpper4 = New System.Windows.Forms.TextBox
        Me.Label4thHeater = New System.Windows.Forms.Label
        Me.LBoxTemp = New System.Windows.Forms.Label
        Me.LBoxHum = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.tboxMessage2 = New System.Windows.Forms.TextBox
        Me.butFileAppend = New System.Windows.Forms.Button
        Me.butFileNew = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.LabelBox = New System.Windows.Forms.Label
        Me.TimerPoll = New System.Windows.Forms.Timer(Me.components)
        Me.PanelMistSP1.SuspendLayout()
        Me.PanelMistCycle1.SuspendLayout()
        Me.PanelMistSP2.SuspendLayout()
        Me.PanelMistCycle2.SuspendLayout()
        Me.PanelMistSP3.SuspendLayout()
        Me.PanelMistCycle3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel1a.SuspendLayout()
        CType(Me.pbMiston1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCoolon1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbHeaton1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel2a.SuspendLayout()
        CType(Me.pbMiston2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCoolon2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbHeaton2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel3a.SuspendLayout()
        CType(Me.pbMiston3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCoolon3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbHeaton3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel4a.SuspendLayout()
        CType(Me.pbHeaton4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListSensors
        '
        Me.ListSensors.FormattingEnabled = True
        Me.ListSensors.Location = New System.Drawing.Point(2, 65)
        Me.ListSensors.Name = "ListSensors"
        Me.ListSensors.Size = New System.Drawing.Size(211, 43)
        Me.ListSensors.TabIndex = 9
        '
        'ComboPort2
        '
        Me.ComboPort2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPort2.FormattingEnabled = True
        Me.ComboPort2.Location = New System.Drawing.Point(59, 128)
        Me.ComboPort2.Name = "ComboPort2"
        Me.ComboPort2.Size = New System.Drawing.Size(62, 21)
        Me.ComboPort2.TabIndex = 13
        '
        'ComboPort1
        '
        Me.ComboPort1.BackColor = System.Drawing.Color.White
        Me.ComboPort1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPort1.FormattingEnabled = True
        Me.ComboPort1.Location = New System.Drawing.Point(60, 128)
        Me.ComboPort1.Name = "ComboPort1"
        Me.ComboPort1.Size = New System.Drawing.Size(62, 21)
        Me.ComboPort1.TabIndex = 12
        '
        'ComboPort3
        '
        Me.ComboPort3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPort3.FormattingEnabled = True
        Me.ComboPort3.Location = New System.Drawing.Point(59, 127)
        Me.ComboPort3.Name = "ComboPort3"
        Me.ComboPort3.Size = New System.Drawing.Size(62, 21)
        Me.ComboPort3.TabIndex = 11
        '
        'cbox1
        '
        Me.cbox1.AutoSize = True
        Me.cbox1.Location = New System.Drawing.Point(2, 112)
        Me.cbox1.Name = "cbox1"
        Me.cbox1.Size = New System.Drawing.Size(74, 17)
        Me.cbox1.TabIndex = 14
        Me.cbox1.Text = "Channel 1"
        Me.cbox1.UseVisualStyleBackColor = True
        '
        'cbox2
        '
        Me.cbox2.AutoSize = True
        Me.cbox2.Location = New System.Drawing.Point(238, 112)
        Me.cbox2.Name = "cbox2"
        Me.cbox2.Size = New System.Drawing.Size(74, 17)
        Me.cbox2.TabIndex = 14
        Me.cbox2.Text = "Channel 2"
        Me.cbox2.UseVisualStyleBackColor = True
        '
        'cbox3
        '
        Me.cbox3.AutoSize = True
        Me.cbox3.Location = New System.Drawing.Point(474, 112)
        Me.cbox3.Name = "cbox3"
        Me.cbox3.Size = New System.Drawing.Size(74, 17)
        Me.cbox3.TabIndex = 14
        Me.cbox3.Text = "Channel 3"
        Me.cbox3.UseVisualStyleBackColor = True
        '
        'PanelMistSP1
        '
        Me.PanelMistSP1.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelMistSP1.Controls.Add(Me.tMistSPlow1)
        Me.PanelMistSP1.Controls.Add(Me.tMistSPhigh1)
        Me.PanelMistSP1.Controls.Add(Me.Label44)
        Me.PanelMistSP1.Controls.Add(Me.Label15)
        Me.PanelMistSP1.Controls.Add(Me.Label43)
        Me.PanelMistSP1.Location = New System.Drawing.Point(138, 175)
        Me.PanelMistSP1.Name = "PanelMistSP1"
        Me.PanelMistSP1.Size = New System.Drawing.Size(86, 84)
        Me.PanelMistSP1.TabIndex = 90
        Me.PanelMistSP1.Visible = False
        '
        'tMistSPlow1
        '
        Me.tMistSPlow1.Location = New System.Drawing.Point(41, 55)
        Me.tMistSPlow1.Name = "tMistSPlow1"
        Me.tMistSPlow1.Size = New System.Drawing.Size(35, 20)
        Me.tMistSPlow1.TabIndex = 49
        '
        'tMistSPhigh1
        '
        Me.tMistSPhigh1.Location = New System.Drawing.Point(41, 29)
        Me.tMistSPhigh1.Name = "tMistSPhigh1"
        Me.tMistSPhigh1.Size = New System.Drawing.Size(35, 20)
        Me.tMistSPhigh1.TabIndex = 65
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(3, 34)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(39, 13)
        Me.Label44.TabIndex = 67
        Me.Label44.Text = "Upper:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 58)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 13)
        Me.Label15.TabIndex = 66
        Me.Label15.Text = "Lower:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(5, 8)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(71, 13)
        Me.Label43.TabIndex = 66
        Me.Label43.Text = "Mist Setpoint:"
        '
        'lblCurrentHumidity1
        '
        Me.lblCurrentHumidity1.BackColor = System.Drawing.Color.Black
        Me.lblCurrentHumidity1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentHumidity1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblCurrentHumidity1.Location = New System.Drawing.Point(152, 68)
        Me.lblCurrentHumidity1.Name = "lblCurrentHumidity1"
        Me.lblCurrentHumidity1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCurrentHumidity1.Size = New System.Drawing.Size(69, 25)
        Me.lblCurrentHumidity1.TabIndex = 19
        Me.lblCurrentHumidity1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(120, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 92
        Me.Label13.Text = "Hum:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 91
        Me.Label12.Text = "Temp:"
        '
        'lMode1
        '
        Me.lMode1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMode1.Location = New System.Drawing.Point(6, 293)
        Me.lMode1.Name = "lMode1"
        Me.lMode1.Size = New System.Drawing.Size(219, 16)
        Me.lMode1.TabIndex = 85
        Me.lMode1.Text = "mode"
        Me.lMode1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lHeaton1
        '
        Me.lHeaton1.AutoSize = True
        Me.lHeaton1.ForeColor = System.Drawing.Color.DimGray
        Me.lHeaton1.Location = New System.Drawing.Point(181, 270)
        Me.lHeaton1.Name = "lHeaton1"
        Me.lHeaton1.Size = New System.Drawing.Size(44, 13)
        Me.lHeaton1.TabIndex = 78
        Me.lHeaton1.Text = "Heating"
        Me.lHeaton1.Visible = False
        '
        'rbMistSP1
        '
        Me.rbMistSP1.AutoSize = True
        Me.rbMistSP1.Location = New System.Drawing.Point(138, 158)
        Me.rbMistSP1.Name = "rbMistSP1"
        Me.rbMistSP1.Size = New System.Drawing.Size(64, 17)
        Me.rbMistSP1.TabIndex = 89
        Me.rbMistSP1.TabStop = True
        Me.rbMistSP1.Text = "Setpoint"
        Me.rbMistSP1.UseVisualStyleBackColor = True
        '
        'lMiston1
        '
        Me.lMiston1.AutoSize = True
        Me.lMiston1.ForeColor = System.Drawing.Color.DimGray
        Me.lMiston1.Location = New System.Drawing.Point(23, 270)
        Me.lMiston1.Name = "lMiston1"
        Me.lMiston1.Size = New System.Drawing.Size(40, 13)
        Me.lMiston1.TabIndex = 77
        Me.lMiston1.Text = "Misting"
        Me.lMiston1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "Controller:"
        '
        'rbMistCont1
        '
        Me.rbMistCont1.AutoSize = True
        Me.rbMistCont1.Location = New System.Drawing.Point(138, 140)
        Me.rbMistCont1.Name = "rbMistCont1"
        Me.rbMistCont1.Size = New System.Drawing.Size(78, 17)
        Me.rbMistCont1.TabIndex = 88
        Me.rbMistCont1.TabStop = True
        Me.rbMistCont1.Text = "Continuous"
        Me.rbMistCont1.UseVisualStyleBackColor = True
        '
        'lCoolon1
        '
        Me.lCoolon1.AutoSize = True
        Me.lCoolon1.ForeColor = System.Drawing.Color.DimGray
        Me.lCoolon1.Location = New System.Drawing.Point(108, 270)
        Me.lCoolon1.Name = "lCoolon1"
        Me.lCoolon1.Size = New System.Drawing.Size(42, 13)
        Me.lCoolon1.TabIndex = 79
        Me.lCoolon1.Text = "Cooling"
        Me.lCoolon1.Visible = False
        '
        'labCh1Sensor
        '
        Me.labCh1Sensor.ForeColor = System.Drawing.Color.Blue
        Me.labCh1Sensor.Location = New System.Drawing.Point(5, 43)
        Me.labCh1Sensor.Name = "labCh1Sensor"
        Me.labCh1Sensor.Size = New System.Drawing.Size(219, 15)
        Me.labCh1Sensor.TabIndex = 14
        Me.labCh1Sensor.Text = "Ch 1 sensor"
        Me.labCh1Sensor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rbMistCycle1
        '
        Me.rbMistCycle1.AutoSize = True
        Me.rbMistCycle1.Location = New System.Drawing.Point(137, 122)
        Me.rbMistCycle1.Name = "rbMistCycle1"
        Me.rbMistCycle1.Size = New System.Drawing.Size(51, 17)
        Me.rbMistCycle1.TabIndex = 87
        Me.rbMistCycle1.TabStop = True
        Me.rbMistCycle1.Text = "Cycle"
        Me.rbMistCycle1.UseVisualStyleBackColor = True
        '
        'lblCurrentTemp1
        '
        Me.lblCurrentTemp1.BackColor = System.Drawing.Color.Black
        Me.lblCurrentTemp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTemp1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblCurrentTemp1.Location = New System.Drawing.Point(45, 68)
        Me.lblCurrentTemp1.Name = "lblCurrentTemp1"
        Me.lblCurrentTemp1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCurrentTemp1.Size = New System.Drawing.Size(69, 25)
        Me.lblCurrentTemp1.TabIndex = 20
        Me.lblCurrentTemp1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(135, 106)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(29, 13)
        Me.Label42.TabIndex = 86
        Me.Label42.Text = "Mist:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Serial Port:"
        '
        'tLower1
        '
        Me.tLower1.BackColor = System.Drawing.Color.White
        Me.tLower1.Location = New System.Drawing.Point(92, 212)
        Me.tLower1.Name = "tLower1"
        Me.tLower1.Size = New System.Drawing.Size(30, 20)
        Me.tLower1.TabIndex = 69
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 188)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 13)
        Me.Label9.TabIndex = 75
        Me.Label9.Text = "Setpoint, Upper:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 215)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 13)
        Me.Label16.TabIndex = 74
        Me.Label16.Text = "Setpoint, Lower:"
        '
        'tUpper1
        '
        Me.tUpper1.BackColor = System.Drawing.Color.White
        Me.tUpper1.Location = New System.Drawing.Point(92, 185)
        Me.tUpper1.Name = "tUpper1"
        Me.tUpper1.Size = New System.Drawing.Size(30, 20)
        Me.tUpper1.TabIndex = 71
        '
        'tLoweroff1
        '
        Me.tLoweroff1.BackColor = System.Drawing.Color.White
        Me.tLoweroff1.Location = New System.Drawing.Point(92, 239)
        Me.tLoweroff1.Name = "tLoweroff1"
        Me.tLoweroff1.Size = New System.Drawing.Size(30, 20)
        Me.tLoweroff1.TabIndex = 70
        '
        'PanelMistCycle1
        '
        Me.PanelMistCycle1.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelMistCycle1.Controls.Add(Me.Label14)
        Me.PanelMistCycle1.Controls.Add(Me.Label25)
        Me.PanelMistCycle1.Controls.Add(Me.tMistOn1)
        Me.PanelMistCycle1.Controls.Add(Me.Label10)
        Me.PanelMistCycle1.Controls.Add(Me.Label11)
        Me.PanelMistCycle1.Controls.Add(Me.tMistOff1)
        Me.PanelMistCycle1.Location = New System.Drawing.Point(138, 175)
        Me.PanelMistCycle1.Name = "PanelMistCycle1"
        Me.PanelMistCycle1.Size = New System.Drawing.Size(86, 84)
        Me.PanelMistCycle1.TabIndex = 80
        Me.PanelMistCycle1.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 13)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Mist Off:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(45, 61)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(29, 13)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "(min)"
        '
        'tMistOn1
        '
        Me.tMistOn1.Location = New System.Drawing.Point(12, 19)
        Me.tMistOn1.Name = "tMistOn1"
        Me.tMistOn1.Size = New System.Drawing.Size(29, 20)
        Me.tMistOn1.TabIndex = 24
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Mist On:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(45, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "(min)"
        '
        'tMistOff1
        '
        Me.tMistOff1.Location = New System.Drawing.Point(12, 58)
        Me.tMistOff1.Name = "tMistOff1"
        Me.tMistOff1.Size = New System.Drawing.Size(28, 20)
        Me.tMistOff1.TabIndex = 25
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(17, 242)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 13)
        Me.Label17.TabIndex = 76
        Me.Label17.Text = "Offset, Lower:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 161)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "Offset, Upper:"
        '
        'tUpperoff1
        '
        Me.tUpperoff1.BackColor = System.Drawing.Color.White
        Me.tUpperoff1.Location = New System.Drawing.Point(92, 158)
        Me.tUpperoff1.Name = "tUpperoff1"
        Me.tUpperoff1.Size = New System.Drawing.Size(30, 20)
        Me.tUpperoff1.TabIndex = 72
        '
        'lMode2
        '
        Me.lMode2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMode2.Location = New System.Drawing.Point(6, 293)
        Me.lMode2.Name = "lMode2"
        Me.lMode2.Size = New System.Drawing.Size(219, 16)
        Me.lMode2.TabIndex = 84
        Me.lMode2.Text = "mode"
        Me.lMode2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(120, 75)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 13)
        Me.Label18.TabIndex = 92
        Me.Label18.Text = "Hum:"
        '
        'rbMistSP2
        '
        Me.rbMistSP2.AutoSize = True
        Me.rbMistSP2.Location = New System.Drawing.Point(140, 158)
        Me.rbMistSP2.Name = "rbMistSP2"
        Me.rbMistSP2.Size = New System.Drawing.Size(64, 17)
        Me.rbMistSP2.TabIndex = 89
        Me.rbMistSP2.TabStop = True
        Me.rbMistSP2.Text = "Setpoint"
        Me.rbMistSP2.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "Temp:"
        '
        'labCh2Sensor
        '
        Me.labCh2Sensor.ForeColor = System.Drawing.Color.Blue
        Me.labCh2Sensor.Location = New System.Drawing.Point(6, 44)
        Me.labCh2Sensor.Name = "labCh2Sensor"
        Me.labCh2Sensor.Size = New System.Drawing.Size(219, 15)
        Me.labCh2Sensor.TabIndex = 15
        Me.labCh2Sensor.Text = "Ch 2 sensor"
        Me.labCh2Sensor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lHeaton2
        '
        Me.lHeaton2.AutoSize = True
        Me.lHeaton2.ForeColor = System.Drawing.Color.DimGray
        Me.lHeaton2.Location = New System.Drawing.Point(181, 273)
        Me.lHeaton2.Name = "lHeaton2"
        Me.lHeaton2.Size = New System.Drawing.Size(44, 13)
        Me.lHeaton2.TabIndex = 77
        Me.lHeaton2.Text = "Heating"
        Me.lHeaton2.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "Controller:"
        '
        'lblCurrentHumidity2
        '
        Me.lblCurrentHumidity2.BackColor = System.Drawing.Color.Black
        Me.lblCurrentHumidity2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentHumidity2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCurrentHumidity2.Location = New System.Drawing.Point(152, 68)
        Me.lblCurrentHumidity2.Name = "lblCurrentHumidity2"
        Me.lblCurrentHumidity2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCurrentHumidity2.Size = New System.Drawing.Size(69, 25)
        Me.lblCurrentHumidity2.TabIndex = 21
        Me.lblCurrentHumidity2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lMiston2
        '
        Me.lMiston2.AutoSize = True
        Me.lMiston2.ForeColor = System.Drawing.Color.DimGray
        Me.lMiston2.Location = New System.Drawing.Point(23, 273)
        Me.lMiston2.Name = "lMiston2"
        Me.lMiston2.Size = New System.Drawing.Size(40, 13)
        Me.lMiston2.TabIndex = 79
        Me.lMiston2.Text = "Misting"
        Me.lMiston2.Visible = False
        '
        'rbMistCont2
        '
        Me.rbMistCont2.AutoSize = True
        Me.rbMistCont2.Location = New System.Drawing.Point(140, 140)
        Me.rbMistCont2.Name = "rbMistCont2"
        Me.rbMistCont2.Size = New System.Drawing.Size(78, 17)
        Me.rbMistCont2.TabIndex = 88
        Me.rbMistCont2.TabStop = True
        Me.rbMistCont2.Text = "Continuous"
        Me.rbMistCont2.UseVisualStyleBackColor = True
        '
        'lblCurrentTemp2
        '
        Me.lblCurrentTemp2.BackColor = System.Drawing.Color.Black
        Me.lblCurrentTemp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTemp2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCurrentTemp2.Location = New System.Drawing.Point(45, 68)
        Me.lblCurrentTemp2.Name = "lblCurrentTemp2"
        Me.lblCurrentTemp2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCurrentTemp2.Size = New System.Drawing.Size(69, 25)
        Me.lblCurrentTemp2.TabIndex = 24
        Me.lblCurrentTemp2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelMistSP2
        '
        Me.PanelMistSP2.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelMistSP2.Controls.Add(Me.tMistSPlow2)
        Me.PanelMistSP2.Controls.Add(Me.Label21)
        Me.PanelMistSP2.Controls.Add(Me.tMistSPhigh2)
        Me.PanelMistSP2.Controls.Add(Me.Label45)
        Me.PanelMistSP2.Controls.Add(Me.Label46)
        Me.PanelMistSP2.Location = New System.Drawing.Point(138, 175)
        Me.PanelMistSP2.Name = "PanelMistSP2"
        Me.PanelMistSP2.Size = New System.Drawing.Size(86, 84)
        Me.PanelMistSP2.TabIndex = 90
        Me.PanelMistSP2.Visible = False
        '
        'tMistSPlow2
        '
        Me.tMistSPlow2.Location = New System.Drawing.Point(41, 55)
        Me.tMistSPlow2.Name = "tMistSPlow2"
        Me.tMistSPlow2.Size = New System.Drawing.Size(35, 20)
        Me.tMistSPlow2.TabIndex = 49
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 58)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(39, 13)
        Me.Label21.TabIndex = 68
        Me.Label21.Text = "Lower:"
        '
        'tMistSPhigh2
        '
        Me.tMistSPhigh2.Location = New System.Drawing.Point(41, 28)
        Me.tMistSPhigh2.Name = "tMistSPhigh2"
        Me.tMistSPhigh2.Size = New System.Drawing.Size(35, 20)
        Me.tMistSPhigh2.TabIndex = 65
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(3, 32)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(39, 13)
        Me.Label45.TabIndex = 67
        Me.Label45.Text = "Upper:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(5, 8)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(71, 13)
        Me.Label46.TabIndex = 66
        Me.Label46.Text = "Mist Setpoint:"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(137, 106)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(29, 13)
        Me.Label51.TabIndex = 84
        Me.Label51.Text = "Mist:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(3, 131)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(58, 13)
        Me.Label30.TabIndex = 68
        Me.Label30.Text = "Serial Port:"
        '
        'rbMistCycle2
        '
        Me.rbMistCycle2.AutoSize = True
        Me.rbMistCycle2.Location = New System.Drawing.Point(140, 122)
        Me.rbMistCycle2.Name = "rbMistCycle2"
        Me.rbMistCycle2.Size = New System.Drawing.Size(51, 17)
        Me.rbMistCycle2.TabIndex = 86
        Me.rbMistCycle2.TabStop = True
        Me.rbMistCycle2.Text = "Cycle"
        Me.rbMistCycle2.UseVisualStyleBackColor = True
        '
        'tLoweroff2
        '
        Me.tLoweroff2.Location = New System.Drawing.Point(91, 239)
        Me.tLoweroff2.Name = "tLoweroff2"
        Me.tLoweroff2.Size = New System.Drawing.Size(30, 20)
        Me.tLoweroff2.TabIndex = 70
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 188)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(84, 13)
        Me.Label24.TabIndex = 75
        Me.Label24.Text = "Setpoint, Upper:"
        '
        'tUpper2
        '
        Me.tUpper2.Location = New System.Drawing.Point(91, 185)
        Me.tUpper2.Name = "tUpper2"
        Me.tUpper2.Size = New System.Drawing.Size(30, 20)
        Me.tUpper2.TabIndex = 72
        '
        'lCoolon2
        '
        Me.lCoolon2.AutoSize = True
        Me.lCoolon2.ForeColor = System.Drawing.Color.DimGray
        Me.lCoolon2.Location = New System.Drawing.Point(108, 274)
        Me.lCoolon2.Name = "lCoolon2"
        Me.lCoolon2.Size = New System.Drawing.Size(42, 13)
        Me.lCoolon2.TabIndex = 78
        Me.lCoolon2.Text = "Cooling"
        Me.lCoolon2.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(16, 242)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, 13)
        Me.Label26.TabIndex = 76
        Me.Label26.Text = "Offset, Lower:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(17, 160)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(73, 13)
        Me.Label29.TabIndex = 74
        Me.Label29.Text = "Offset, Upper:"
        '
        'tUpperoff2
        '
        Me.tUpperoff2.Location = New System.Drawing.Point(91, 158)
        Me.tUpperoff2.Name = "tUpperoff2"
        Me.tUpperoff2.Size = New System.Drawing.Size(30, 20)
        Me.tUpperoff2.TabIndex = 71
        '
        'PanelMistCycle2
        '
        Me.PanelMistCycle2.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelMistCycle2.Controls.Add(Me.Label23)
        Me.PanelMistCycle2.Controls.Add(Me.Label31)
        Me.PanelMistCycle2.Controls.Add(Me.tMistOn2)
        Me.PanelMistCycle2.Controls.Add(Me.tMistOff2)
        Me.PanelMistCycle2.Controls.Add(Me.Label28)
        Me.PanelMistCycle2.Controls.Add(Me.Label27)
        Me.PanelMistCycle2.Location = New System.Drawing.Point(138, 175)
        Me.PanelMistCycle2.Name = "PanelMistCycle2"
        Me.PanelMistCycle2.Size = New System.Drawing.Size(86, 84)
        Me.PanelMistCycle2.TabIndex = 80
        Me.PanelMistCycle2.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(49, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(29, 13)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "(min)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(49, 61)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 13)
        Me.Label31.TabIndex = 28
        Me.Label31.Text = "(min)"
        '
        'tMistOn2
        '
        Me.tMistOn2.Location = New System.Drawing.Point(14, 19)
        Me.tMistOn2.Name = "tMistOn2"
        Me.tMistOn2.Size = New System.Drawing.Size(29, 20)
        Me.tMistOn2.TabIndex = 24
        '
        'tMistOff2
        '
        Me.tMistOff2.Location = New System.Drawing.Point(14, 58)
        Me.tMistOff2.Name = "tMistOff2"
        Me.tMistOff2.Size = New System.Drawing.Size(28, 20)
        Me.tMistOff2.TabIndex = 25
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(11, 5)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(46, 13)
        Me.Label28.TabIndex = 26
        Me.Label28.Text = "Mist On:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(11, 42)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(46, 13)
        Me.Label27.TabIndex = 27
        Me.Label27.Text = "Mist Off:"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 215)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(84, 13)
        Me.Label37.TabIndex = 73
        Me.Label37.Text = "Setpoint, Lower:"
        '
        'tLower2
        '
        Me.tLower2.Location = New System.Drawing.Point(91, 212)
        Me.tLower2.Name = "tLower2"
        Me.tLower2.Size = New System.Drawing.Size(30, 20)
        Me.tLower2.TabIndex = 69
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(137, 105)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(29, 13)
        Me.Label50.TabIndex = 85
        Me.Label50.Text = "Mist:"
        '
        'lblCurrentHumidity3
        '
        Me.lblCurrentHumidity3.BackColor = System.Drawing.Color.Black
        Me.lblCurrentHumidity3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentHumidity3.ForeColor = System.Drawing.Color.Khaki
        Me.lblCurrentHumidity3.Location = New System.Drawing.Point(151, 67)
        Me.lblCurrentHumidity3.Name = "lblCurrentHumidity3"
        Me.lblCurrentHumidity3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCurrentHumidity3.Size = New System.Drawing.Size(69, 25)
        Me.lblCurrentHumidity3.TabIndex = 22
        Me.lblCurrentHumidity3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbMistSP3
        '
        Me.rbMistSP3.AutoSize = True
        Me.rbMistSP3.Location = New System.Drawing.Point(138, 155)
        Me.rbMistSP3.Name = "rbMistSP3"
        Me.rbMistSP3.Size = New System.Drawing.Size(64, 17)
        Me.rbMistSP3.TabIndex = 89
        Me.rbMistSP3.TabStop = True
        Me.rbMistSP3.Text = "Setpoint"
        Me.rbMistSP3.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(120, 74)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 13)
        Me.Label20.TabIndex = 92
        Me.Label20.Text = "Hum:"
        '
        'lHeaton3
        '
        Me.lHeaton3.AutoSize = True
        Me.lHeaton3.ForeColor = System.Drawing.Color.DimGray
        Me.lHeaton3.Location = New System.Drawing.Point(181, 274)
        Me.lHeaton3.Name = "lHeaton3"
        Me.lHeaton3.Size = New System.Drawing.Size(44, 13)
        Me.lHeaton3.TabIndex = 78
        Me.lHeaton3.Text = "Heating"
        Me.lHeaton3.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 74)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(37, 13)
        Me.Label19.TabIndex = 91
        Me.Label19.Text = "Temp:"
        '
        'lblCurrentTemp3
        '
        Me.lblCurrentTemp3.BackColor = System.Drawing.Color.Black
        Me.lblCurrentTemp3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTemp3.ForeColor = System.Drawing.Color.Khaki
        Me.lblCurrentTemp3.Location = New System.Drawing.Point(45, 67)
        Me.lblCurrentTemp3.Name = "lblCurrentTemp3"
        Me.lblCurrentTemp3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCurrentTemp3.Size = New System.Drawing.Size(69, 25)
        Me.lblCurrentTemp3.TabIndex = 23
        Me.lblCurrentTemp3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelMistSP3
        '
        Me.PanelMistSP3.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelMistSP3.Controls.Add(Me.tMistSPlow3)
        Me.PanelMistSP3.Controls.Add(Me.Label22)
        Me.PanelMistSP3.Controls.Add(Me.tMistSPhigh3)
        Me.PanelMistSP3.Controls.Add(Me.Label47)
        Me.PanelMistSP3.Controls.Add(Me.Label48)
        Me.PanelMistSP3.Location = New System.Drawing.Point(138, 174)
        Me.PanelMistSP3.Name = "PanelMistSP3"
        Me.PanelMistSP3.Size = New System.Drawing.Size(86, 84)
        Me.PanelMistSP3.TabIndex = 90
        Me.PanelMistSP3.Visible = False
        '
        'tMistSPlow3
        '
        Me.tMistSPlow3.Location = New System.Drawing.Point(45, 55)
        Me.tMistSPlow3.Name = "tMistSPlow3"
        Me.tMistSPlow3.Size = New System.Drawing.Size(35, 20)
        Me.tMistSPlow3.TabIndex = 49
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(3, 58)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 13)
        Me.Label22.TabIndex = 68
        Me.Label22.Text = "Lower:"
        '
        'tMistSPhigh3
        '
        Me.tMistSPhigh3.Location = New System.Drawing.Point(45, 29)
        Me.tMistSPhigh3.Name = "tMistSPhigh3"
        Me.tMistSPhigh3.Size = New System.Drawing.Size(35, 20)
        Me.tMistSPhigh3.TabIndex = 65
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(2, 32)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(39, 13)
        Me.Label47.TabIndex = 67
        Me.Label47.Text = "Upper:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(5, 8)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(71, 13)
        Me.Label48.TabIndex = 66
        Me.Label48.Text = "Mist Setpoint:"
        '
        'lMiston3
        '
        Me.lMiston3.AutoSize = True
        Me.lMiston3.ForeColor = System.Drawing.Color.DimGray
        Me.lMiston3.Location = New System.Drawing.Point(28, 272)
        Me.lMiston3.Name = "lMiston3"
        Me.lMiston3.Size = New System.Drawing.Size(40, 13)
        Me.lMiston3.TabIndex = 79
        Me.lMiston3.Text = "Misting"
        Me.lMiston3.Visible = False
        '
        'labCh3Sensor
        '
        Me.labCh3Sensor.ForeColor = System.Drawing.Color.Blue
        Me.labCh3Sensor.Location = New System.Drawing.Point(5, 43)
        Me.labCh3Sensor.Name = "labCh3Sensor"
        Me.labCh3Sensor.Size = New System.Drawing.Size(219, 15)
        Me.labCh3Sensor.TabIndex = 13
        Me.labCh3Sensor.Text = "Ch 3 sensor"
        Me.labCh3Sensor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rbMistCont3
        '
        Me.rbMistCont3.AutoSize = True
        Me.rbMistCont3.Location = New System.Drawing.Point(138, 139)
        Me.rbMistCont3.Name = "rbMistCont3"
        Me.rbMistCont3.Size = New System.Drawing.Size(78, 17)
        Me.rbMistCont3.TabIndex = 88
        Me.rbMistCont3.TabStop = True
        Me.rbMistCont3.Text = "Continuous"
        Me.rbMistCont3.UseVisualStyleBackColor = True
        '
        'rbMistCycle3
        '
        Me.rbMistCycle3.AutoSize = True
        Me.rbMistCycle3.Location = New System.Drawing.Point(138, 121)
        Me.rbMistCycle3.Name = "rbMistCycle3"
        Me.rbMistCycle3.Size = New System.Drawing.Size(51, 17)
        Me.rbMistCycle3.TabIndex = 87
        Me.rbMistCycle3.TabStop = True
        Me.rbMistCycle3.Text = "Cycle"
        Me.rbMistCycle3.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "Controller:"
        '
        'tUpper3
        '
        Me.tUpper3.Location = New System.Drawing.Point(91, 184)
        Me.tUpper3.Name = "tUpper3"
        Me.tUpper3.Size = New System.Drawing.Size(30, 20)
        Me.tUpper3.TabIndex = 71
        '
        'lCoolon3
        '
        Me.lCoolon3.AutoSize = True
        Me.lCoolon3.ForeColor = System.Drawing.Color.DimGray
        Me.lCoolon3.Location = New System.Drawing.Point(108, 273)
        Me.lCoolon3.Name = "lCoolon3"
        Me.lCoolon3.Size = New System.Drawing.Size(42, 13)
        Me.lCoolon3.TabIndex = 77
        Me.lCoolon3.Text = "Cooling"
        Me.lCoolon3.Visible = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(3, 130)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(58, 13)
        Me.Label49.TabIndex = 68
        Me.Label49.Text = "Serial Port:"
        '
        'lMode3
        '
        Me.lMode3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMode3.Location = New System.Drawing.Point(6, 292)
        Me.lMode3.Name = "lMode3"
        Me.lMode3.Size = New System.Drawing.Size(219, 16)
        Me.lMode3.TabIndex = 85
        Me.lMode3.Text = "mode"
        Me.lMode3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tUpperoff3
        '
        Me.tUpperoff3.Location = New System.Drawing.Point(91, 157)
        Me.tUpperoff3.Name = "tUpperoff3"
        Me.tUpperoff3.Size = New System.Drawing.Size(30, 20)
        Me.tUpperoff3.TabIndex = 72
        '
        'PanelMistCycle3
        '
        Me.PanelMistCycle3.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelMistCycle3.Controls.Add(Me.Label35)
        Me.PanelMistCycle3.Controls.Add(Me.Label41)
        Me.PanelMistCycle3.Controls.Add(Me.tMistOn3)
        Me.PanelMistCycle3.Controls.Add(Me.tMistOff3)
        Me.PanelMistCycle3.Controls.Add(Me.Label39)
        Me.PanelMistCycle3.Controls.Add(Me.Label40)
        Me.PanelMistCycle3.Location = New System.Drawing.Point(138, 174)
        Me.PanelMistCycle3.Name = "PanelMistCycle3"
        Me.PanelMistCycle3.Size = New System.Drawing.Size(86, 84)
        Me.PanelMistCycle3.TabIndex = 80
        Me.PanelMistCycle3.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(48, 61)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 13)
        Me.Label35.TabIndex = 28
        Me.Label35.Text = "(min)"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(48, 22)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(29, 13)
        Me.Label41.TabIndex = 28
        Me.Label41.Text = "(min)"
        '
        'tMistOn3
        '
        Me.tMistOn3.Location = New System.Drawing.Point(13, 19)
        Me.tMistOn3.Name = "tMistOn3"
        Me.tMistOn3.Size = New System.Drawing.Size(29, 20)
        Me.tMistOn3.TabIndex = 24
        '
        'tMistOff3
        '
        Me.tMistOff3.Location = New System.Drawing.Point(14, 58)
        Me.tMistOff3.Name = "tMistOff3"
        Me.tMistOff3.Size = New System.Drawing.Size(28, 20)
        Me.tMistOff3.TabIndex = 25
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(13, 42)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(46, 13)
        Me.Label39.TabIndex = 27
        Me.Label39.Text = "Mist Off:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(10, 5)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(49, 13)
        Me.Label40.TabIndex = 26
        Me.Label40.Text = "Mist  On:"
        '
        'tLower3
        '
        Me.tLower3.Location = New System.Drawing.Point(91, 211)
        Me.tLower3.Name = "tLower3"
        Me.tLower3.Size = New System.Drawing.Size(30, 20)
        Me.tLower3.TabIndex = 70
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 187)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(84, 13)
        Me.Label32.TabIndex = 75
        Me.Label32.Text = "Setpoint, Upper:"
        '
        'tLoweroff3
        '
        Me.tLoweroff3.Location = New System.Drawing.Point(91, 238)
        Me.tLoweroff3.Name = "tLoweroff3"
        Me.tLoweroff3.Size = New System.Drawing.Size(30, 20)
        Me.tLoweroff3.TabIndex = 69
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(16, 241)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(73, 13)
        Me.Label33.TabIndex = 76
        Me.Label33.Text = "Offset, Lower:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(15, 159)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(73, 13)
        Me.Label34.TabIndex = 74
        Me.Label34.Text = "Offset, Upper:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(4, 214)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(84, 13)
        Me.Label38.TabIndex = 73
        Me.Label38.Text = "Setpoint, Lower:"
        '
        'tboxFreq
        '
        Me.tboxFreq.Location = New System.Drawing.Point(405, 39)
        Me.tboxFreq.Name = "tboxFreq"
        Me.tboxFreq.Size = New System.Drawing.Size(39, 20)
        Me.tboxFreq.TabIndex = 26
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(308, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Recording Interval:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(450, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "minutes"
        '
        'labCountdown
        '
        Me.labCountdown.AutoSize = True
        Me.labCountdown.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.labCountdown.Location = New System.Drawing.Point(506, 72)
        Me.labCountdown.Name = "labCountdown"
        Me.labCountdown.Size = New System.Drawing.Size(16, 13)
        Me.labCountdown.TabIndex = 30
        Me.labCountdown.Text = "..."
        Me.labCountdown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labFile
        '
        Me.labFile.AutoSize = True
        Me.labFile.Location = New System.Drawing.Point(313, 93)
        Me.labFile.Name = "labFile"
        Me.labFile.Size = New System.Drawing.Size(23, 13)
        Me.labFile.TabIndex = 32
        Me.labFile.Text = "File"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TimerMist
        '
        Me.TimerMist.Interval = 60000
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.IndianRed
        Me.Panel1.Controls.Add(Me.Panel1a)
        Me.Panel1.Location = New System.Drawing.Point(2, 128)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel1.Size = New System.Drawing.Size(230, 370)
        Me.Panel1.TabIndex = 38
        '
        'Panel1a
        '
        Me.Panel1a.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1a.Controls.Add(Me.btnBU1)
        Me.Panel1a.Controls.Add(Me.labCh1SensorBU)
        Me.Panel1a.Controls.Add(Me.ckBackupSensor1)
        Me.Panel1a.Controls.Add(Me.lHeaton1)
        Me.Panel1a.Controls.Add(Me.lCoolon1)
        Me.Panel1a.Controls.Add(Me.lMiston1)
        Me.Panel1a.Controls.Add(Me.ComboPort1)
        Me.Panel1a.Controls.Add(Me.PanelMistSP1)
        Me.Panel1a.Controls.Add(Me.butAddSensor1)
        Me.Panel1a.Controls.Add(Me.labCh1Sensor)
        Me.Panel1a.Controls.Add(Me.pbMiston1)
        Me.Panel1a.Controls.Add(Me.lblCurrentTemp1)
        Me.Panel1a.Controls.Add(Me.Label42)
        Me.Panel1a.Controls.Add(Me.pbCoolon1)
        Me.Panel1a.Controls.Add(Me.lblCurrentHumidity1)
        Me.Panel1a.Controls.Add(Me.rbMistCycle1)
        Me.Panel1a.Controls.Add(Me.tUpperoff1)
        Me.Panel1a.Controls.Add(Me.Label6)
        Me.Panel1a.Controls.Add(Me.rbMistCont1)
        Me.Panel1a.Controls.Add(Me.Label13)
        Me.Panel1a.Controls.Add(Me.tLower1)
        Me.Panel1a.Controls.Add(Me.pbHeaton1)
        Me.Panel1a.Controls.Add(Me.Label8)
        Me.Panel1a.Controls.Add(Me.Label9)
        Me.Panel1a.Controls.Add(Me.Label3)
        Me.Panel1a.Controls.Add(Me.Label12)
        Me.Panel1a.Controls.Add(Me.Label16)
        Me.Panel1a.Controls.Add(Me.Label17)
        Me.Panel1a.Controls.Add(Me.tUpper1)
        Me.Panel1a.Controls.Add(Me.rbMistSP1)
        Me.Panel1a.Controls.Add(Me.lMode1)
        Me.Panel1a.Controls.Add(Me.tLoweroff1)
        Me.Panel1a.Controls.Add(Me.PanelMistCycle1)
        Me.Panel1a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1a.Location = New System.Drawing.Point(1, 1)
        Me.Panel1a.Name = "Panel1a"
        Me.Panel1a.Size = New System.Drawing.Size(228, 368)
        Me.Panel1a.TabIndex = 0
        '
        'btnBU1
        '
        Me.btnBU1.BackColor = System.Drawing.Color.DarkRed
        Me.btnBU1.ForeColor = System.Drawing.Color.White
        Me.btnBU1.Location = New System.Drawing.Point(22, 343)
        Me.btnBU1.Name = "btnBU1"
        Me.btnBU1.Size = New System.Drawing.Size(184, 20)
        Me.btnBU1.TabIndex = 95
        Me.btnBU1.Text = "Ch 1 Backup Sensor Activated"
        Me.btnBU1.UseVisualStyleBackColor = False
        Me.btnBU1.Visible = False
        '
        'labCh1SensorBU
        '
        Me.labCh1SensorBU.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCh1SensorBU.Location = New System.Drawing.Point(5, 326)
        Me.labCh1SensorBU.Name = "labCh1SensorBU"
        Me.labCh1SensorBU.Size = New System.Drawing.Size(219, 15)
        Me.labCh1SensorBU.TabIndex = 94
        Me.labCh1SensorBU.Text = "na"
        Me.labCh1SensorBU.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ckBackupSensor1
        '
        Me.ckBackupSensor1.AutoSize = True
        Me.ckBackupSensor1.Location = New System.Drawing.Point(10, 308)
        Me.ckBackupSensor1.Name = "ckBackupSensor1"
        Me.ckBackupSensor1.Size = New System.Drawing.Size(124, 17)
        Me.ckBackupSensor1.TabIndex = 93
        Me.ckBackupSensor1.Text = "Ch 1 Backup Sensor"
        Me.ckBackupSensor1.UseVisualStyleBackColor = True
        '
        'butAddSensor1
        '
        Me.butAddSensor1.BackColor = System.Drawing.Color.Gainsboro
        Me.butAddSensor1.ForeColor = System.Drawing.Color.Black
        Me.butAddSensor1.Image = My.Resources.Resources.INCOMING
        Me.butAddSensor1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butAddSensor1.Location = New System.Drawing.Point(18, 18)
        Me.butAddSensor1.Name = "butAddSensor1"
        Me.butAddSensor1.Size = New System.Drawing.Size(194, 23)
        Me.butAddSensor1.TabIndex = 13
        Me.butAddSensor1.Text = "Assign Selected Sensor to Ch. 1"
        Me.butAddSensor1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butAddSensor1.UseVisualStyleBackColor = False
        '
        'pbMiston1
        '
        Me.pbMiston1.Image = CType(resources.GetObject("pbMiston1.Image"), System.Drawing.Image)
        Me.pbMiston1.Location = New System.Drawing.Point(6, 265)
        Me.pbMiston1.Name = "pbMiston1"
        Me.pbMiston1.Size = New System.Drawing.Size(22, 23)
        Me.pbMiston1.TabIndex = 82
        Me.pbMiston1.TabStop = False
        Me.pbMiston1.Visible = False
        '
        'pbCoolon1
        '
        Me.pbCoolon1.Image = CType(resources.GetObject("pbCoolon1.Image"), System.Drawing.Image)
        Me.pbCoolon1.Location = New System.Drawing.Point(88, 266)
        Me.pbCoolon1.Name = "pbCoolon1"
        Me.pbCoolon1.Size = New System.Drawing.Size(22, 21)
        Me.pbCoolon1.TabIndex = 83
        Me.pbCoolon1.TabStop = False
        Me.pbCoolon1.Visible = False
        '
        'pbHeaton1
        '
        Me.pbHeaton1.Image = CType(resources.GetObject("pbHeaton1.Image"), System.Drawing.Image)
        Me.pbHeaton1.Location = New System.Drawing.Point(162, 266)
        Me.pbHeaton1.Name = "pbHeaton1"
        Me.pbHeaton1.Size = New System.Drawing.Size(26, 21)
        Me.pbHeaton1.TabIndex = 84
        Me.pbHeaton1.TabStop = False
        Me.pbHeaton1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.IndianRed
        Me.Panel2.Controls.Add(Me.Panel2a)
        Me.Panel2.Location = New System.Drawing.Point(238, 128)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel2.Size = New System.Drawing.Size(230, 370)
        Me.Panel2.TabIndex = 38
        '
        'Panel2a
        '
        Me.Panel2a.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2a.Controls.Add(Me.btnBU2)
        Me.Panel2a.Controls.Add(Me.labCh2SensorBU)
        Me.Panel2a.Controls.Add(Me.ckBackupSensor2)
        Me.Panel2a.Controls.Add(Me.lHeaton2)
        Me.Panel2a.Controls.Add(Me.lMiston2)
        Me.Panel2a.Controls.Add(Me.lCoolon2)
        Me.Panel2a.Controls.Add(Me.lMode2)
        Me.Panel2a.Controls.Add(Me.PanelMistSP2)
        Me.Panel2a.Controls.Add(Me.Label18)
        Me.Panel2a.Controls.Add(Me.tLower2)
        Me.Panel2a.Controls.Add(Me.rbMistSP2)
        Me.Panel2a.Controls.Add(Me.Label37)
        Me.Panel2a.Controls.Add(Me.Label7)
        Me.Panel2a.Controls.Add(Me.PanelMistCycle2)
        Me.Panel2a.Controls.Add(Me.labCh2Sensor)
        Me.Panel2a.Controls.Add(Me.tUpperoff2)
        Me.Panel2a.Controls.Add(Me.pbMiston2)
        Me.Panel2a.Controls.Add(Me.Label4)
        Me.Panel2a.Controls.Add(Me.Label29)
        Me.Panel2a.Controls.Add(Me.lblCurrentHumidity2)
        Me.Panel2a.Controls.Add(Me.pbCoolon2)
        Me.Panel2a.Controls.Add(Me.Label26)
        Me.Panel2a.Controls.Add(Me.butAddSensor2)
        Me.Panel2a.Controls.Add(Me.rbMistCont2)
        Me.Panel2a.Controls.Add(Me.tUpper2)
        Me.Panel2a.Controls.Add(Me.lblCurrentTemp2)
        Me.Panel2a.Controls.Add(Me.pbHeaton2)
        Me.Panel2a.Controls.Add(Me.Label24)
        Me.Panel2a.Controls.Add(Me.Label51)
        Me.Panel2a.Controls.Add(Me.tLoweroff2)
        Me.Panel2a.Controls.Add(Me.ComboPort2)
        Me.Panel2a.Controls.Add(Me.rbMistCycle2)
        Me.Panel2a.Controls.Add(Me.Label30)
        Me.Panel2a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2a.Location = New System.Drawing.Point(1, 1)
        Me.Panel2a.Name = "Panel2a"
        Me.Panel2a.Size = New System.Drawing.Size(228, 368)
        Me.Panel2a.TabIndex = 0
        '
        'btnBU2
        '
        Me.btnBU2.BackColor = System.Drawing.Color.DarkRed
        Me.btnBU2.ForeColor = System.Drawing.Color.White
        Me.btnBU2.Location = New System.Drawing.Point(22, 343)
        Me.btnBU2.Name = "btnBU2"
        Me.btnBU2.Size = New System.Drawing.Size(184, 20)
        Me.btnBU2.TabIndex = 96
        Me.btnBU2.Text = "Ch 2 Backup Sensor Activated"
        Me.btnBU2.UseVisualStyleBackColor = False
        Me.btnBU2.Visible = False
        '
        'labCh2SensorBU
        '
        Me.labCh2SensorBU.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCh2SensorBU.Location = New System.Drawing.Point(5, 326)
        Me.labCh2SensorBU.Name = "labCh2SensorBU"
        Me.labCh2SensorBU.Size = New System.Drawing.Size(219, 15)
        Me.labCh2SensorBU.TabIndex = 95
        Me.labCh2SensorBU.Text = "na"
        Me.labCh2SensorBU.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ckBackupSensor2
        '
        Me.ckBackupSensor2.AutoSize = True
        Me.ckBackupSensor2.Location = New System.Drawing.Point(10, 308)
        Me.ckBackupSensor2.Name = "ckBackupSensor2"
        Me.ckBackupSensor2.Size = New System.Drawing.Size(124, 17)
        Me.ckBackupSensor2.TabIndex = 93
        Me.ckBackupSensor2.Text = "Ch 2 Backup Sensor"
        Me.ckBackupSensor2.UseVisualStyleBackColor = True
        '
        'pbMiston2
        '
        Me.pbMiston2.Image = CType(resources.GetObject("pbMiston2.Image"), System.Drawing.Image)
        Me.pbMiston2.Location = New System.Drawing.Point(6, 268)
        Me.pbMiston2.Name = "pbMiston2"
        Me.pbMiston2.Size = New System.Drawing.Size(22, 23)
        Me.pbMiston2.TabIndex = 81
        Me.pbMiston2.TabStop = False
        Me.pbMiston2.Visible = False
        '
        'pbCoolon2
        '
        Me.pbCoolon2.Image = CType(resources.GetObject("pbCoolon2.Image"), System.Drawing.Image)
        Me.pbCoolon2.Location = New System.Drawing.Point(88, 270)
        Me.pbCoolon2.Name = "pbCoolon2"
        Me.pbCoolon2.Size = New System.Drawing.Size(22, 21)
        Me.pbCoolon2.TabIndex = 82
        Me.pbCoolon2.TabStop = False
        Me.pbCoolon2.Visible = False
        '
        'butAddSensor2
        '
        Me.butAddSensor2.BackColor = System.Drawing.Color.Gainsboro
        Me.butAddSensor2.Image = My.Resources.Resources.INCOMING
        Me.butAddSensor2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butAddSensor2.Location = New System.Drawing.Point(18, 18)
        Me.butAddSensor2.Name = "butAddSensor2"
        Me.butAddSensor2.Size = New System.Drawing.Size(194, 23)
        Me.butAddSensor2.TabIndex = 14
        Me.butAddSensor2.Text = "Assign Selected Sensor to Ch. 2"
        Me.butAddSensor2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butAddSensor2.UseVisualStyleBackColor = False
        '
        'pbHeaton2
        '
        Me.pbHeaton2.Image = CType(resources.GetObject("pbHeaton2.Image"), System.Drawing.Image)
        Me.pbHeaton2.Location = New System.Drawing.Point(162, 269)
        Me.pbHeaton2.Name = "pbHeaton2"
        Me.pbHeaton2.Size = New System.Drawing.Size(26, 21)
        Me.pbHeaton2.TabIndex = 83
        Me.pbHeaton2.TabStop = False
        Me.pbHeaton2.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.IndianRed
        Me.Panel3.Controls.Add(Me.Panel3a)
        Me.Panel3.Location = New System.Drawing.Point(474, 129)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel3.Size = New System.Drawing.Size(230, 370)
        Me.Panel3.TabIndex = 38
        '
        'Panel3a
        '
        Me.Panel3a.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3a.Controls.Add(Me.btnBU3)
        Me.Panel3a.Controls.Add(Me.labCh3SensorBU)
        Me.Panel3a.Controls.Add(Me.ckBackupSensor3)
        Me.Panel3a.Controls.Add(Me.lHeaton3)
        Me.Panel3a.Controls.Add(Me.lMiston3)
        Me.Panel3a.Controls.Add(Me.lCoolon3)
        Me.Panel3a.Controls.Add(Me.ComboPort3)
        Me.Panel3a.Controls.Add(Me.lblCurrentHumidity3)
        Me.Panel3a.Controls.Add(Me.PanelMistSP3)
        Me.Panel3a.Controls.Add(Me.rbMistSP3)
        Me.Panel3a.Controls.Add(Me.Label38)
        Me.Panel3a.Controls.Add(Me.Label20)
        Me.Panel3a.Controls.Add(Me.Label34)
        Me.Panel3a.Controls.Add(Me.Label33)
        Me.Panel3a.Controls.Add(Me.Label19)
        Me.Panel3a.Controls.Add(Me.tLoweroff3)
        Me.Panel3a.Controls.Add(Me.lblCurrentTemp3)
        Me.Panel3a.Controls.Add(Me.Label32)
        Me.Panel3a.Controls.Add(Me.tLower3)
        Me.Panel3a.Controls.Add(Me.PanelMistCycle3)
        Me.Panel3a.Controls.Add(Me.labCh3Sensor)
        Me.Panel3a.Controls.Add(Me.tUpperoff3)
        Me.Panel3a.Controls.Add(Me.rbMistCont3)
        Me.Panel3a.Controls.Add(Me.pbMiston3)
        Me.Panel3a.Controls.Add(Me.butAddSensor3)
        Me.Panel3a.Controls.Add(Me.lMode3)
        Me.Panel3a.Controls.Add(Me.rbMistCycle3)
        Me.Panel3a.Controls.Add(Me.pbCoolon3)
        Me.Panel3a.Controls.Add(Me.Label5)
        Me.Panel3a.Controls.Add(Me.Label49)
        Me.Panel3a.Controls.Add(Me.pbHeaton3)
        Me.Panel3a.Controls.Add(Me.Label50)
        Me.Panel3a.Controls.Add(Me.tUpper3)
        Me.Panel3a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3a.Location = New System.Drawing.Point(1, 1)
        Me.Panel3a.Name = "Panel3a"
        Me.Panel3a.Size = New System.Drawing.Size(228, 368)
        Me.Panel3a.TabIndex = 0
        '
        'btnBU3
        '
        Me.btnBU3.BackColor = System.Drawing.Color.DarkRed
        Me.btnBU3.ForeColor = System.Drawing.Color.White
        Me.btnBU3.Location = New System.Drawing.Point(22, 343)
        Me.btnBU3.Name = "btnBU3"
        Me.btnBU3.Size = New System.Drawing.Size(184, 20)
        Me.btnBU3.TabIndex = 96
        Me.btnBU3.Text = "Ch 3 Backup Sensor Activated"
        Me.btnBU3.UseVisualStyleBackColor = False
        Me.btnBU3.Visible = False
        '
        'labCh3SensorBU
        '
        Me.labCh3SensorBU.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCh3SensorBU.Location = New System.Drawing.Point(5, 326)
        Me.labCh3SensorBU.Name = "labCh3SensorBU"
        Me.labCh3SensorBU.Size = New System.Drawing.Size(219, 15)
        Me.labCh3SensorBU.TabIndex = 95
        Me.labCh3SensorBU.Text = "na"
        Me.labCh3SensorBU.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ckBackupSensor3
        '
        Me.ckBackupSensor3.AutoSize = True
        Me.ckBackupSensor3.Location = New System.Drawing.Point(10, 308)
        Me.ckBackupSensor3.Name = "ckBackupSensor3"
        Me.ckBackupSensor3.Size = New System.Drawing.Size(124, 17)
        Me.ckBackupSensor3.TabIndex = 93
        Me.ckBackupSensor3.Text = "Ch 3 Backup Sensor"
        Me.ckBackupSensor3.UseVisualStyleBackColor = True
        '
        'pbMiston3
        '
        Me.pbMiston3.Image = CType(resources.GetObject("pbMiston3.Image"), System.Drawing.Image)
        Me.pbMiston3.Location = New System.Drawing.Point(11, 267)
        Me.pbMiston3.Name = "pbMiston3"
        Me.pbMiston3.Size = New System.Drawing.Size(22, 23)
        Me.pbMiston3.TabIndex = 81
        Me.pbMiston3.TabStop = False
        Me.pbMiston3.Visible = False
        '
        'butAddSensor3
        '
        Me.butAddSensor3.BackColor = System.Drawing.Color.Gainsboro
        Me.butAddSensor3.Image = My.Resources.Resources.INCOMING
        Me.butAddSensor3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butAddSensor3.Location = New System.Drawing.Point(18, 17)
        Me.butAddSensor3.Name = "butAddSensor3"
        Me.butAddSensor3.Size = New System.Drawing.Size(194, 23)
        Me.butAddSensor3.TabIndex = 12
        Me.butAddSensor3.Text = "Assign Selected Sensor to Ch. 3"
        Me.butAddSensor3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butAddSensor3.UseVisualStyleBackColor = False
        '
        'pbCoolon3
        '
        Me.pbCoolon3.Image = CType(resources.GetObject("pbCoolon3.Image"), System.Drawing.Image)
        Me.pbCoolon3.Location = New System.Drawing.Point(88, 269)
        Me.pbCoolon3.Name = "pbCoolon3"
        Me.pbCoolon3.Size = New System.Drawing.Size(22, 21)
        Me.pbCoolon3.TabIndex = 82
        Me.pbCoolon3.TabStop = False
        Me.pbCoolon3.Visible = False
        '
        'pbHeaton3
        '
        Me.pbHeaton3.Image = CType(resources.GetObject("pbHeaton3.Image"), System.Drawing.Image)
        Me.pbHeaton3.Location = New System.Drawing.Point(162, 270)
        Me.pbHeaton3.Name = "pbHeaton3"
        Me.pbHeaton3.Size = New System.Drawing.Size(26, 21)
        Me.pbHeaton3.TabIndex = 83
        Me.pbHeaton3.TabStop = False
        Me.pbHeaton3.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.MenuToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(709, 24)
        Me.MenuStrip1.TabIndex = 39
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.UtilitiesToolStripMenuItem, Me.AboutMoistRoomToolStripMenuItem})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.MenuToolStripMenuItem.Text = "Menu"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'UtilitiesToolStripMenuItem
        '
        Me.UtilitiesToolStripMenuItem.Name = "UtilitiesToolStripMenuItem"
        Me.UtilitiesToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.UtilitiesToolStripMenuItem.Text = "Utilities"
        '
        'AboutMoistRoomToolStripMenuItem
        '
        Me.AboutMoistRoomToolStripMenuItem.Name = "AboutMoistRoomToolStripMenuItem"
        Me.AboutMoistRoomToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AboutMoistRoomToolStripMenuItem.Text = "About Moist Room"
        '
        'tboxMessage
        '
        Me.tboxMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.tboxMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tboxMessage.Location = New System.Drawing.Point(350, 498)
        Me.tboxMessage.Multiline = True
        Me.tboxMessage.Name = "tboxMessage"
        Me.tboxMessage.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tboxMessage.Size = New System.Drawing.Size(54, 26)
        Me.tboxMessage.TabIndex = 40
        Me.tboxMessage.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.IndianRed
        Me.Panel4.Controls.Add(Me.Panel4a)
        Me.Panel4.Location = New System.Drawing.Point(238, 128)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel4.Size = New System.Drawing.Size(230, 313)
        Me.Panel4.TabIndex = 40
        '
        'Panel4a
        '
        Me.Panel4a.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4a.Controls.Add(Me.Label52)
        Me.Panel4a.Controls.Add(Me.lHeaton4)
        Me.Panel4a.Controls.Add(Me.lblCurrentHumidity4)
        Me.Panel4a.Controls.Add(Me.Label58)
        Me.Panel4a.Controls.Add(Me.Label59)
        Me.Panel4a.Controls.Add(Me.Label60)
        Me.Panel4a.Controls.Add(Me.Label61)
        Me.Panel4a.Controls.Add(Me.Label62)
        Me.Panel4a.Controls.Add(Me.tLoweroff4)
        Me.Panel4a.Controls.Add(Me.lblCurrentTemp4)
        Me.Panel4a.Controls.Add(Me.Label64)
        Me.Panel4a.Controls.Add(Me.tLower4)
        Me.Panel4a.Controls.Add(Me.labCh4Sensor)
        Me.Panel4a.Controls.Add(Me.tUpperoff4)
        Me.Panel4a.Controls.Add(Me.butAddSensor4)
        Me.Panel4a.Controls.Add(Me.lMode4)
        Me.Panel4a.Controls.Add(Me.Label71)
        Me.Panel4a.Controls.Add(Me.Label72)
        Me.Panel4a.Controls.Add(Me.pbHeaton4)
        Me.Panel4a.Controls.Add(Me.tUpper4)
        Me.Panel4a.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4a.Location = New System.Drawing.Point(1, 1)
        Me.Panel4a.Name = "Panel4a"
        Me.Panel4a.Size = New System.Drawing.Size(228, 311)
        Me.Panel4a.TabIndex = 0
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label52.Location = New System.Drawing.Point(149, 157)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(53, 13)
        Me.Label52.TabIndex = 93
        Me.Label52.Text = "4th Outlet"
        '
        'lHeaton4
        '
        Me.lHeaton4.AutoSize = True
        Me.lHeaton4.ForeColor = System.Drawing.Color.DimGray
        Me.lHeaton4.Location = New System.Drawing.Point(181, 274)
        Me.lHeaton4.Name = "lHeaton4"
        Me.lHeaton4.Size = New System.Drawing.Size(44, 13)
        Me.lHeaton4.TabIndex = 78
        Me.lHeaton4.Text = "Heating"
        Me.lHeaton4.Visible = False
        '
        'lblCurrentHumidity4
        '
        Me.lblCurrentHumidity4.BackColor = System.Drawing.Color.Black
        Me.lblCurrentHumidity4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentHumidity4.ForeColor = System.Drawing.Color.Khaki
        Me.lblCurrentHumidity4.Location = New System.Drawing.Point(151, 67)
        Me.lblCurrentHumidity4.Name = "lblCurrentHumidity4"
        Me.lblCurrentHumidity4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCurrentHumidity4.Size = New System.Drawing.Size(69, 25)
        Me.lblCurrentHumidity4.TabIndex = 22
        Me.lblCurrentHumidity4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(4, 214)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(84, 13)
        Me.Label58.TabIndex = 73
        Me.Label58.Text = "Setpoint, Lower:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(120, 74)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(32, 13)
        Me.Label59.TabIndex = 92
        Me.Label59.Text = "Hum:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(15, 159)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(73, 13)
        Me.Label60.TabIndex = 74
        Me.Label60.Text = "Offset, Upper:"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(16, 241)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(73, 13)
        Me.Label61.TabIndex = 76
        Me.Label61.Text = "Offset, Lower:"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(8, 74)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(37, 13)
        Me.Label62.TabIndex = 91
        Me.Label62.Text = "Temp:"
        '
        'tLoweroff4
        '
        Me.tLoweroff4.Location = New System.Drawing.Point(91, 238)
        Me.tLoweroff4.Name = "tLoweroff4"
        Me.tLoweroff4.Size = New System.Drawing.Size(30, 20)
        Me.tLoweroff4.TabIndex = 69
        '
        'lblCurrentTemp4
        '
        Me.lblCurrentTemp4.BackColor = System.Drawing.Color.Black
        Me.lblCurrentTemp4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentTemp4.ForeColor = System.Drawing.Color.Khaki
        Me.lblCurrentTemp4.Location = New System.Drawing.Point(45, 67)
        Me.lblCurrentTemp4.Name = "lblCurrentTemp4"
        Me.lblCurrentTemp4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCurrentTemp4.Size = New System.Drawing.Size(69, 25)
        Me.lblCurrentTemp4.TabIndex = 23
        Me.lblCurrentTemp4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(6, 187)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(84, 13)
        Me.Label64.TabIndex = 75
        Me.Label64.Text = "Setpoint, Upper:"
        '
        'tLower4
        '
        Me.tLower4.Location = New System.Drawing.Point(91, 211)
        Me.tLower4.Name = "tLower4"
        Me.tLower4.Size = New System.Drawing.Size(30, 20)
        Me.tLower4.TabIndex = 70
        '
        'labCh4Sensor
        '
        Me.labCh4Sensor.ForeColor = System.Drawing.Color.Blue
        Me.labCh4Sensor.Location = New System.Drawing.Point(5, 43)
        Me.labCh4Sensor.Name = "labCh4Sensor"
        Me.labCh4Sensor.Size = New System.Drawing.Size(219, 15)
        Me.labCh4Sensor.TabIndex = 13
        Me.labCh4Sensor.Text = "Ch 1 Heat 2 sensor"
        Me.labCh4Sensor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tUpperoff4
        '
        Me.tUpperoff4.Location = New System.Drawing.Point(91, 157)
        Me.tUpperoff4.Name = "tUpperoff4"
        Me.tUpperoff4.Size = New System.Drawing.Size(30, 20)
        Me.tUpperoff4.TabIndex = 72
        '
        'butAddSensor4
        '
        Me.butAddSensor4.BackColor = System.Drawing.Color.Gainsboro
        Me.butAddSensor4.Image = My.Resources.Resources.INCOMING
        Me.butAddSensor4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butAddSensor4.Location = New System.Drawing.Point(18, 17)
        Me.butAddSensor4.Name = "butAddSensor4"
        Me.butAddSensor4.Size = New System.Drawing.Size(194, 23)
        Me.butAddSensor4.TabIndex = 12
        Me.butAddSensor4.Text = "Assign Selected Sensor to Ch. 3"
        Me.butAddSensor4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butAddSensor4.UseVisualStyleBackColor = False
        '
        'lMode4
        '
        Me.lMode4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMode4.Location = New System.Drawing.Point(6, 292)
        Me.lMode4.Name = "lMode4"
        Me.lMode4.Size = New System.Drawing.Size(219, 16)
        Me.lMode4.TabIndex = 85
        Me.lMode4.Text = "mode"
        Me.lMode4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(7, 104)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(54, 13)
        Me.Label71.TabIndex = 69
        Me.Label71.Text = "Controller:"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(3, 130)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(136, 13)
        Me.Label72.TabIndex = 68
        Me.Label72.Text = "Serial Port: (Same as Ch. 1)"
        '
        'pbHeaton4
        '
        Me.pbHeaton4.Image = CType(resources.GetObject("pbHeaton4.Image"), System.Drawing.Image)
        Me.pbHeaton4.Location = New System.Drawing.Point(162, 270)
        Me.pbHeaton4.Name = "pbHeaton4"
        Me.pbHeaton4.Size = New System.Drawing.Size(26, 21)
        Me.pbHeaton4.TabIndex = 83
        Me.pbHeaton4.TabStop = False
        Me.pbHeaton4.Visible = False
        '
        'tUpper4
        '
        Me.tUpper4.Location = New System.Drawing.Point(91, 184)
        Me.tUpper4.Name = "tUpper4"
        Me.tUpper4.Size = New System.Drawing.Size(30, 20)
        Me.tUpper4.TabIndex = 71
        '
        'Label4thHeater
        '
        Me.Label4thHeater.AutoSize = True
        Me.Label4thHeater.Location = New System.Drawing.Point(397, 112)
        Me.Label4thHeater.Name = "Label4thHeater"
        Me.Label4thHeater.Size = New System.Drawing.Size(70, 13)
        Me.Label4thHeater.TabIndex = 41
        Me.Label4thHeater.Text = "Heat Outlet 2"
        Me.Label4thHeater.Visible = False
        '
        'LBoxTemp
        '
        Me.LBoxTemp.AutoSize = True
        Me.LBoxTemp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LBoxTemp.Location = New System.Drawing.Point(219, 65)
        Me.LBoxTemp.Name = "LBoxTemp"
        Me.LBoxTemp.Size = New System.Drawing.Size(17, 13)
        Me.LBoxTemp.TabIndex = 42
        Me.LBoxTemp.Text = "T:"
        '
        'LBoxHum
        '
        Me.LBoxHum.AutoSize = True
        Me.LBoxHum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LBoxHum.Location = New System.Drawing.Point(219, 79)
        Me.LBoxHum.Name = "LBoxHum"
        Me.LBoxHum.Size = New System.Drawing.Size(18, 13)
        Me.LBoxHum.TabIndex = 43
        Me.LBoxHum.Text = "H:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(592, 508)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 23)
        Me.Button1.TabIndex = 44
        Me.Button1.Text = "Show All Messages"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'tboxMessage2
        '
        Me.tboxMessage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.tboxMessage2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tboxMessage2.Location = New System.Drawing.Point(3, 505)
        Me.tboxMessage2.Multiline = True
        Me.tboxMessage2.Name = "tboxMessage2"
        Me.tboxMessage2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tboxMessage2.Size = New System.Drawing.Size(582, 26)
        Me.tboxMessage2.TabIndex = 40
        '
        'butFileAppend
        '
        Me.butFileAppend.BackColor = System.Drawing.Color.Gainsboro
        Me.butFileAppend.Image = My.Resources.Resources.open2
        Me.butFileAppend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFileAppend.Location = New System.Drawing.Point(391, 67)
        Me.butFileAppend.Name = "butFileAppend"
        Me.butFileAppend.Size = New System.Drawing.Size(90, 23)
        Me.butFileAppend.TabIndex = 33
        Me.butFileAppend.Text = "Append File"
        Me.butFileAppend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butFileAppend.UseVisualStyleBackColor = False
        '
        'butFileNew
        '
        Me.butFileNew.BackColor = System.Drawing.Color.Gainsboro
        Me.butFileNew.Image = My.Resources.Resources.new3
        Me.butFileNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butFileNew.Location = New System.Drawing.Point(311, 67)
        Me.butFileNew.Name = "butFileNew"
        Me.butFileNew.Size = New System.Drawing.Size(75, 23)
        Me.butFileNew.TabIndex = 31
        Me.butFileNew.Text = "New File"
        Me.butFileNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butFileNew.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Gainsboro
        Me.Button4.Image = My.Resources.Resources.check3
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(534, 39)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(106, 23)
        Me.Button4.TabIndex = 29
        Me.Button4.Text = "Stop Recording"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.Image = My.Resources.Resources.check2
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(504, 39)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(106, 23)
        Me.Button3.TabIndex = 29
        Me.Button3.Text = "Start Recording"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.Image = My.Resources.Resources.utility
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(2, 37)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 23)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Re-Connect"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'LabelBox
        '
        Me.LabelBox.AutoSize = True
        Me.LabelBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelBox.Location = New System.Drawing.Point(219, 93)
        Me.LabelBox.Name = "LabelBox"
        Me.LabelBox.Size = New System.Drawing.Size(13, 13)
        Me.LabelBox.TabIndex = 43
        Me.LabelBox.Text = ".."
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(709, 534)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LabelBox)
        Me.Controls.Add(Me.LBoxHum)
        Me.Controls.Add(Me.LBoxTemp)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label4thHeater)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.butFileAppend)
        Me.Controls.Add(Me.labFile)
        Me.Controls.Add(Me.butFileNew)
        Me.Controls.Add(Me.labCountdown)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tboxFreq)
        Me.Controls.Add(Me.cbox3)
        Me.Controls.Add(Me.cbox2)
        Me.Controls.Add(Me.cbox1)
        Me.Controls.Add(Me.ListSensors)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.tboxMessage2)
        Me.Controls.Add(Me.tboxMessage)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "MainFormLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.MainFormLocation
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Moist Room Controller V2.0.13"
        Me.PanelMistSP1.ResumeLayout(False)
        Me.PanelMistSP1.PerformLayout()
        Me.PanelMistCycle1.ResumeLayout(False)
        Me.PanelMistCycle1.PerformLayout()
        Me.PanelMistSP2.ResumeLayout(False)
        Me.PanelMistSP2.PerformLayout()
        Me.PanelMistCycle2.ResumeLayout(False)
        Me.PanelMistCycle2.PerformLayout()
        Me.PanelMistSP3.ResumeLayout(False)
        Me.PanelMistSP3.PerformLayout()
        Me.PanelMistCycle3.ResumeLayout(False)
        Me.PanelMistCycle3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1a.ResumeLayout(False)
        Me.Panel1a.PerformLayout()
        CType(Me.pbMiston1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCoolon1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbHeaton1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2a.ResumeLayout(False)
        Me.Panel2a.PerformLayout()
        CType(Me.pbMiston2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCoolon2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbHeaton2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3a.ResumeLayout(False)
        Me.Panel3a.PerformLayout()
        CType(Me.pbMiston3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCoolon3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbHeaton3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4a.ResumeLayout(False)
        Me.Panel4a.PerformLayout()
        CType(Me.pbHeaton4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
