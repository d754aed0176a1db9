' Declares the main window of a Windows Forms program: its controls, and the private state it
' keeps between events. Most controls come in three sets numbered 1 to 3. Each set has a port
' combo box, sensor labels and buttons (including a backup sensor), temperature and humidity
' readouts, heat, cool and mist indicators, mist-mode radio buttons with their threshold and
' timing boxes, and a check box. The private fields repeat the same numbering, so code for set n
' reads and writes the fields ending in n. The constructor builds the controls first, and Dispose
' releases the component container before the base form.
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring a control WithEvents means that assigning it to the field attaches any handler
    ''' naming it in a Handles clause, and assigning Nothing detaches it. Replacing a control at run
    ''' time therefore has to go through these fields, or the handlers stay on the old instance.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ListSensors As System.Windows.Forms.ListBox
    Friend WithEvents ComboPort2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPort1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPort3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbox1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbox2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbox3 As System.Windows.Forms.CheckBox
    Friend WithEvents labCh1Sensor As System.Windows.Forms.Label
    Friend WithEvents butAddSensor1 As System.Windows.Forms.Button
    Friend WithEvents labCh2Sensor As System.Windows.Forms.Label
    Friend WithEvents butAddSensor2 As System.Windows.Forms.Button
    Friend WithEvents labCh3Sensor As System.Windows.Forms.Label
    Friend WithEvents butAddSensor3 As System.Windows.Forms.Button
    Friend WithEvents lblCurrentTemp1 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentHumidity1 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentHumidity3 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentTemp3 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentHumidity2 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentTemp2 As System.Windows.Forms.Label
    Friend WithEvents tboxFreq As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handlers can update labels
    ''' and picture boxes directly without Invoke. A long-running Tick handler also blocks the
    ''' window for that time.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents labCountdown As System.Windows.Forms.Label
    Friend WithEvents butFileNew As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents labFile As System.Windows.Forms.Label
    Friend WithEvents butFileAppend As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lMode1 As System.Windows.Forms.Label
    Friend WithEvents lHeaton1 As System.Windows.Forms.Label
    Friend WithEvents rbMistSP1 As System.Windows.Forms.RadioButton
    Friend WithEvents lMiston1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PanelMistSP1 As System.Windows.Forms.Panel
    Friend WithEvents tMistSPhigh1 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents tMistSPlow1 As System.Windows.Forms.TextBox
    Friend WithEvents pbHeaton1 As System.Windows.Forms.PictureBox
    Friend WithEvents rbMistCont1 As System.Windows.Forms.RadioButton
    Friend WithEvents lCoolon1 As System.Windows.Forms.Label
    Friend WithEvents pbCoolon1 As System.Windows.Forms.PictureBox
    Friend WithEvents rbMistCycle1 As System.Windows.Forms.RadioButton
    Friend WithEvents pbMiston1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tLower1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tUpper1 As System.Windows.Forms.TextBox
    Friend WithEvents tLoweroff1 As System.Windows.Forms.TextBox
    Friend WithEvents PanelMistCycle1 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tMistOn1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tMistOff1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tUpperoff1 As System.Windows.Forms.TextBox
    Friend WithEvents lMode2 As System.Windows.Forms.Label
    Friend WithEvents rbMistSP2 As System.Windows.Forms.RadioButton
    Friend WithEvents lHeaton2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lMiston2 As System.Windows.Forms.Label
    Friend WithEvents rbMistCont2 As System.Windows.Forms.RadioButton
    Friend WithEvents PanelMistSP2 As System.Windows.Forms.Panel
    Friend WithEvents tMistSPhigh2 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents tMistSPlow2 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents rbMistCycle2 As System.Windows.Forms.RadioButton
    Friend WithEvents tLoweroff2 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents pbHeaton2 As System.Windows.Forms.PictureBox
    Friend WithEvents tUpper2 As System.Windows.Forms.TextBox
    Friend WithEvents lCoolon2 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents pbCoolon2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents pbMiston2 As System.Windows.Forms.PictureBox
    Friend WithEvents tUpperoff2 As System.Windows.Forms.TextBox
    Friend WithEvents PanelMistCycle2 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tMistOn2 As System.Windows.Forms.TextBox
    Friend WithEvents tMistOff2 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents tLower2 As System.Windows.Forms.TextBox
    Friend WithEvents rbMistSP3 As System.Windows.Forms.RadioButton
    Friend WithEvents lHeaton3 As System.Windows.Forms.Label
    Friend WithEvents PanelMistSP3 As System.Windows.Forms.Panel
    Friend WithEvents tMistSPhigh3 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents tMistSPlow3 As System.Windows.Forms.TextBox
    Friend WithEvents lMiston3 As System.Windows.Forms.Label
    Friend WithEvents rbMistCont3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbMistCycle3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents pbHeaton3 As System.Windows.Forms.PictureBox
    Friend WithEvents tUpper3 As System.Windows.Forms.TextBox
    Friend WithEvents lCoolon3 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents pbCoolon3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents labCh1SensorBU As System.Windows.Forms.Label
    ''' <summary>
    ''' These declarations use the bare type names CheckBox, Label and Button. With no Imports
    ''' statement in this file, those names resolve through the project's imported namespaces to the
    ''' same System.Windows.Forms types as the fully qualified declarations above.
    ''' </summary>
    Friend WithEvents ckBackupSensor1 As CheckBox
    Friend WithEvents ckBackupSensor2 As CheckBox
    Friend WithEvents ckBackupSensor3 As CheckBox
    Friend WithEvents labCh2SensorBU As Label
    Friend WithEvents labCh3SensorBU As Label
    Friend WithEvents btnBU1 As Button
    Friend WithEvents btnBU2 As Button
    Friend WithEvents btnBU3 As Button
    Friend WithEvents LBoxTemp As Label
    Friend WithEvents LBoxHum As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents tboxMessage2 As TextBox
    Friend WithEvents LabelBox As Label
    ''' <summary>
    ''' This is a second UI-thread timer, separate from Timer1. Each timer has its own Interval and
    ''' Enabled state, and starting or stopping one has no effect on the other.
    ''' </summary>
    Friend WithEvents TimerPoll As System.Windows.Forms.Timer

    ''' <summary>
    ''' Because this field is typed as Object, every member accessed on it is resolved at run time.
    ''' A misspelled member or an object of the wrong type shows up only when that call runs, not
    ''' when the project builds.
    ''' </summary>
    Private adapter As Object
    ''' <summary>
    ''' This field and the two Integer fields after it have no initializer, so they start as False
    ''' and 0 until code assigns them.
    ''' </summary>
    Private SerialPortsOK As Boolean
    Private TimerSeconds As Integer
    Private TimerCountdown As Integer
    ''' <summary>
    ''' Each channel-1 flag starts as False and Mode1 starts as "heat". State therefore begins with
    ''' every output marked off, in heat mode, before any reading has been taken.
    ''' </summary>
    Private CoolOn1 As Boolean = False
    Private HeatOn1 As Boolean = False
    Private MistOn1 As Boolean = False
    Private Mode1 As String = "heat"
    ''' <summary>
    ''' MistTick1 is a Double while MistTickContinuous1 is an Integer. Assigning a fractional value
    ''' to the Integer rounds it to the nearest whole number, with ties going to the even number,
    ''' rather than truncating.
    ''' </summary>
    Private MistTick1 As Double
    Private MistTickContinuous1 As Integer
    ''' <summary>
    ''' The channel-2 fields mirror the channel-1 fields one for one, with the same starting values.
    ''' </summary>
    Private CoolOn2 As Boolean = False
    Private HeatOn2 As Boolean = False
    Private MistOn2 As Boolean = False
    Private Mode2 As String = "heat"
    Private MistTick2 As Double
    Private MistTickContinuous2 As Integer
    ''' <summary>
    ''' The channel-3 fields mirror the channel-1 fields one for one, with the same starting values.
    ''' </summary>
    Private CoolOn3 As Boolean = False
    Private HeatOn3 As Boolean = False
    Private MistOn3 As Boolean = False
    Private Mode3 As String = "heat"
    Private MistTick3 As Double
    Private MistTickContinuous3 As Integer
    ''' <summary>
    ''' This flag has no initializer, so it starts as False.
    ''' </summary>
    Private IsRecordingToFile As Boolean
    ''' <summary>
    ''' A fourth set of heating, cooling and mode fields follows. Unlike sets 1 to 3, it has no mist
    ''' flag and no tick counters.
    ''' </summary>
    Private CoolOn4 As Boolean = False
    Private HeatOn4 As Boolean = False
    Private Mode4 As String = "heat"
    ''' <summary>
    ''' This field has no initializer, so it stays False until code sets it. Until then, any check
    ''' on it reads as not loaded.
    ''' </summary>
    Private FormLoaded As Boolean

    ''' <summary>
    ''' In VB.NET a single As clause at the end of a declaration list applies to every name in the
    ''' list. All six fields are therefore Boolean and start as False.
    ''' </summary>
    Private emailAlertT1, emailAlertT2, emailAlertT3, emailAlertH1, emailAlertH2, emailAlertH3 As Boolean

    ''' <summary>
    ''' Every WithEvents control field above is Nothing until InitializeComponent runs. Any code
    ''' added to this constructor that touches a control must come after that call, or it will throw
    ''' a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The disposing argument is True when Dispose is called explicitly, and False when the
            ' call comes from the finalizer. The container is released only in the True case, so
            ' already-finalized managed objects are never touched. The null check covers a form
            ' whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form receives the same disposing value, so it can free its own window
            ' handle and child controls in the same way.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
