<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0")> _
Friend NotInheritable Class Settings1
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Private Shared defaultInstance As Settings1 = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New Settings1), Settings1)

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
    End Sub

    Public Shared ReadOnly Property [Default]() As Settings1
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Channel1Active() As Boolean
        Get
            Return CType(Me("Channel1Active"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Channel1Active") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Channel2Active() As Boolean
        Get
            Return CType(Me("Channel2Active"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Channel2Active") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Channel3Active() As Boolean
        Get
            Return CType(Me("Channel3Active"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Channel3Active") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Ch1Port() As String
        Get
            Return CType(Me("Ch1Port"), String)
        End Get
        Set(ByVal value As String)
            Me("Ch1Port") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Ch2Port() As String
        Get
            Return CType(Me("Ch2Port"), String)
        End Get
        Set(ByVal value As String)
            Me("Ch2Port") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Ch3Port() As String
        Get
            Return CType(Me("Ch3Port"), String)
        End Get
        Set(ByVal value As String)
            Me("Ch3Port") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Sensor1() As String
        Get
            Return CType(Me("Sensor1"), String)
        End Get
        Set(ByVal value As String)
            Me("Sensor1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Sensor2() As String
        Get
            Return CType(Me("Sensor2"), String)
        End Get
        Set(ByVal value As String)
            Me("Sensor2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Sensor3() As String
        Get
            Return CType(Me("Sensor3"), String)
        End Get
        Set(ByVal value As String)
            Me("Sensor3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("15")> _
    Public Property RecordingInterval() As Integer
        Get
            Return CType(Me("RecordingInterval"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("RecordingInterval") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property File() As String
        Get
            Return CType(Me("File"), String)
        End Get
        Set(ByVal value As String)
            Me("File") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("74")> _
    Public Property tUpper1() As Decimal
        Get
            Return CType(Me("tUpper1"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tUpper1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property tUpperOff1() As Decimal
        Get
            Return CType(Me("tUpperOff1"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tUpperOff1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("72")> _
    Public Property tLower1() As Decimal
        Get
            Return CType(Me("tLower1"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tLower1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property tLowerOff1() As Decimal
        Get
            Return CType(Me("tLowerOff1"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tLowerOff1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("74")> _
    Public Property tUpper2() As Decimal
        Get
            Return CType(Me("tUpper2"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tUpper2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property tUpperOff2() As Decimal
        Get
            Return CType(Me("tUpperOff2"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tUpperOff2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("72")> _
    Public Property tLower2() As Decimal
        Get
            Return CType(Me("tLower2"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tLower2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property tLowerOff2() As Decimal
        Get
            Return CType(Me("tLowerOff2"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tLowerOff2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("74")> _
    Public Property tUpper3() As Decimal
        Get
            Return CType(Me("tUpper3"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tUpper3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property tUpperOff3() As Decimal
        Get
            Return CType(Me("tUpperOff3"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tUpperOff3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("72")> _
    Public Property tLower3() As Decimal
        Get
            Return CType(Me("tLower3"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tLower3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property tLowerOff3() As Decimal
        Get
            Return CType(Me("tLowerOff3"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tLowerOff3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("95")> _
    Public Property tMistSPlow1() As Decimal
        Get
            Return CType(Me("tMistSPlow1"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tMistSPlow1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("100")> _
    Public Property tMistSPhigh1() As Decimal
        Get
            Return CType(Me("tMistSPhigh1"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tMistSPhigh1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("95")> _
    Public Property tMistSPlow2() As Decimal
        Get
            Return CType(Me("tMistSPlow2"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tMistSPlow2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("100")> _
    Public Property tMistSPhigh2() As Decimal
        Get
            Return CType(Me("tMistSPhigh2"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tMistSPhigh2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("95")> _
    Public Property tMistSPlow3() As Decimal
        Get
            Return CType(Me("tMistSPlow3"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tMistSPlow3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("100")> _
    Public Property tMistSPhigh3() As Decimal
        Get
            Return CType(Me("tMistSPhigh3"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tMistSPhigh3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("7")> _
    Public Property tMistOn1() As Integer
        Get
            Return CType(Me("tMistOn1"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("tMistOn1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("3")> _
    Public Property tMistOff1() As Integer
        Get
            Return CType(Me("tMistOff1"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("tMistOff1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("7")> _
    Public Property tMistOn2() As Integer
        Get
            Return CType(Me("tMistOn2"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("tMistOn2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("3")> _
    Public Property tMistOff2() As Integer
        Get
            Return CType(Me("tMistOff2"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("tMistOff2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("7")> _
    Public Property tMistOn3() As Integer
        Get
            Return CType(Me("tMistOn3"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("tMistOn3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("3")> _
    Public Property tMistOff3() As Integer
        Get
            Return CType(Me("tMistOff3"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("tMistOff3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("cycle")> _
    Public Property radioMist1() As String
        Get
            Return CType(Me("radioMist1"), String)
        End Get
        Set(ByVal value As String)
            Me("radioMist1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("cycle")> _
    Public Property radioMist2() As String
        Get
            Return CType(Me("radioMist2"), String)
        End Get
        Set(ByVal value As String)
            Me("radioMist2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("cycle")> _
    Public Property radioMist3() As String
        Get
            Return CType(Me("radioMist3"), String)
        End Get
        Set(ByVal value As String)
            Me("radioMist3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("72")> _
    Public Property test() As Integer
        Get
            Return CType(Me("test"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("test") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property IsRecording() As Boolean
        Get
            Return CType(Me("IsRecording"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("IsRecording") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property H_Correction1() As Decimal
        Get
            Return CType(Me("H_Correction1"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("H_Correction1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property H_Correction2() As Decimal
        Get
            Return CType(Me("H_Correction2"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("H_Correction2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property H_Correction3() As Decimal
        Get
            Return CType(Me("H_Correction3"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("H_Correction3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property M_Correction1() As Decimal
        Get
            Return CType(Me("M_Correction1"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("M_Correction1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property M_Correction2() As Decimal
        Get
            Return CType(Me("M_Correction2"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("M_Correction2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property M_Correction3() As Decimal
        Get
            Return CType(Me("M_Correction3"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("M_Correction3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property EmailAddress() As String
        Get
            Return CType(Me("EmailAddress"), String)
        End Get
        Set(ByVal value As String)
            Me("EmailAddress") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property EmailPassword() As String
        Get
            Return CType(Me("EmailPassword"), String)
        End Get
        Set(ByVal value As String)
            Me("EmailPassword") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property EmailServer() As String
        Get
            Return CType(Me("EmailServer"), String)
        End Get
        Set(ByVal value As String)
            Me("EmailServer") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property EmailDestinationAddress() As String
        Get
            Return CType(Me("EmailDestinationAddress"), String)
        End Get
        Set(ByVal value As String)
            Me("EmailDestinationAddress") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property emailTupper1() As Decimal
        Get
            Return CType(Me("emailTupper1"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("emailTupper1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property emailTupper2() As Decimal
        Get
            Return CType(Me("emailTupper2"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("emailTupper2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property emailTupper3() As Decimal
        Get
            Return CType(Me("emailTupper3"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("emailTupper3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property emailTlower1() As Decimal
        Get
            Return CType(Me("emailTlower1"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("emailTlower1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property emailTlower2() As Decimal
        Get
            Return CType(Me("emailTlower2"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("emailTlower2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property emailTlower3() As Decimal
        Get
            Return CType(Me("emailTlower3"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("emailTlower3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property emailHupper1() As Decimal
        Get
            Return CType(Me("emailHupper1"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("emailHupper1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property emailHupper2() As Decimal
        Get
            Return CType(Me("emailHupper2"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("emailHupper2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property emailHupper3() As Decimal
        Get
            Return CType(Me("emailHupper3"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("emailHupper3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property emailHlower1() As Decimal
        Get
            Return CType(Me("emailHlower1"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("emailHlower1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property emailHlower2() As Decimal
        Get
            Return CType(Me("emailHlower2"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("emailHlower2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property emailHlower3() As Decimal
        Get
            Return CType(Me("emailHlower3"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("emailHlower3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property EmailActive() As Boolean
        Get
            Return CType(Me("EmailActive"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("EmailActive") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("000.000.000.000")> _
    Public Property REMOTE_DataSource() As String
        Get
            Return CType(Me("REMOTE_DataSource"), String)
        End Get
        Set(ByVal value As String)
            Me("REMOTE_DataSource") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("MOISTROOM")> _
    Public Property REMOTE_Database() As String
        Get
            Return CType(Me("REMOTE_Database"), String)
        End Get
        Set(ByVal value As String)
            Me("REMOTE_Database") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Administrator")> _
    Public Property REMOTE_UserID() As String
        Get
            Return CType(Me("REMOTE_UserID"), String)
        End Get
        Set(ByVal value As String)
            Me("REMOTE_UserID") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("xxxxxxx")> _
    Public Property REMOTE_Password() As String
        Get
            Return CType(Me("REMOTE_Password"), String)
        End Get
        Set(ByVal value As String)
            Me("REMOTE_Password") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property REMOTE_ON() As Boolean
        Get
            Return CType(Me("REMOTE_ON"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("REMOTE_ON") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1")> _
    Public Property REMOTE_Room1() As Integer
        Get
            Return CType(Me("REMOTE_Room1"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("REMOTE_Room1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property REMOTE_Room2() As Integer
        Get
            Return CType(Me("REMOTE_Room2"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("REMOTE_Room2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("3")> _
    Public Property REMOTE_Room3() As Integer
        Get
            Return CType(Me("REMOTE_Room3"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("REMOTE_Room3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property ComboRoomEnabled() As Boolean
        Get
            Return CType(Me("ComboRoomEnabled"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ComboRoomEnabled") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ComboRoomTolerance() As Decimal
        Get
            Return CType(Me("ComboRoomTolerance"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("ComboRoomTolerance") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("SQLServer")> _
    Public Property REMOTE_DatabaseTpye() As String
        Get
            Return CType(Me("REMOTE_DatabaseTpye"), String)
        End Get
        Set(ByVal value As String)
            Me("REMOTE_DatabaseTpye") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1433")> _
    Public Property REMOTE_Port() As String
        Get
            Return CType(Me("REMOTE_Port"), String)
        End Get
        Set(ByVal value As String)
            Me("REMOTE_Port") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("5")> _
    Public Property USBPorts() As Integer
        Get
            Return CType(Me("USBPorts"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("USBPorts") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property FourPlugControll() As Boolean
        Get
            Return CType(Me("FourPlugControll"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("FourPlugControll") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Sensor4() As String
        Get
            Return CType(Me("Sensor4"), String)
        End Get
        Set(ByVal value As String)
            Me("Sensor4") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("74")> _
    Public Property tUpper4() As Decimal
        Get
            Return CType(Me("tUpper4"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tUpper4") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property tUpperOff4() As Decimal
        Get
            Return CType(Me("tUpperOff4"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tUpperOff4") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("72")> _
    Public Property tLower4() As Decimal
        Get
            Return CType(Me("tLower4"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tLower4") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property tLowerOff4() As Decimal
        Get
            Return CType(Me("tLowerOff4"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("tLowerOff4") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property M_Correction4() As Decimal
        Get
            Return CType(Me("M_Correction4"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("M_Correction4") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property H_Correction4() As Decimal
        Get
            Return CType(Me("H_Correction4"), Decimal)
        End Get
        Set(ByVal value As Decimal)
            Me("H_Correction4") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property EmailError() As Boolean
        Get
            Return CType(Me("EmailError"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("EmailError") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Ch1BUSensorAssigned() As Boolean
        Get
            Return CType(Me("Ch1BUSensorAssigned"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Ch1BUSensorAssigned") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Ch1BUSensor() As String
        Get
            Return CType(Me("Ch1BUSensor"), String)
        End Get
        Set(ByVal value As String)
            Me("Ch1BUSensor") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Ch1BUSensorTriggered() As Boolean
        Get
            Return CType(Me("Ch1BUSensorTriggered"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Ch1BUSensorTriggered") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Ch2BUSensorAssigned() As Boolean
        Get
            Return CType(Me("Ch2BUSensorAssigned"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Ch2BUSensorAssigned") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Ch3BUSensorAssigned() As Boolean
        Get
            Return CType(Me("Ch3BUSensorAssigned"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Ch3BUSensorAssigned") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Ch2BUSensor() As String
        Get
            Return CType(Me("Ch2BUSensor"), String)
        End Get
        Set(ByVal value As String)
            Me("Ch2BUSensor") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Ch3BUSensor() As String
        Get
            Return CType(Me("Ch3BUSensor"), String)
        End Get
        Set(ByVal value As String)
            Me("Ch3BUSensor") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Ch2BUSensorTriggered() As Boolean
        Get
            Return CType(Me("Ch2BUSensorTriggered"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Ch2BUSensorTriggered") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Ch3BUSensorTriggered() As Boolean
        Get
            Return CType(Me("Ch3BUSensorTriggered"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Ch3BUSensorTriggered") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Ch1BadSensor() As String
        Get
            Return CType(Me("Ch1BadSensor"), String)
        End Get
        Set(ByVal value As String)
            Me("Ch1BadSensor") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Ch2BadSensor() As String
        Get
            Return CType(Me("Ch2BadSensor"), String)
        End Get
        Set(ByVal value As String)
            Me("Ch2BadSensor") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Ch3BadSensor() As String
        Get
            Return CType(Me("Ch3BadSensor"), String)
        End Get
        Set(ByVal value As String)
            Me("Ch3BadSensor") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("717")> _
    Public Property FormWidth() As Integer
        Get
            Return CType(Me("FormWidth"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("FormWidth") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("610")> _
    Public Property FormHeight() As Integer
        Get
            Return CType(Me("FormHeight"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("FormHeight") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Auto")> _
    Public Property ModeSelect1() As String
        Get
            Return CType(Me("ModeSelect1"), String)
        End Get
        Set(ByVal value As String)
            Me("ModeSelect1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Auto")> _
    Public Property ModeSelect2() As String
        Get
            Return CType(Me("ModeSelect2"), String)
        End Get
        Set(ByVal value As String)
            Me("ModeSelect2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Auto")> _
    Public Property ModeSelect3() As String
        Get
            Return CType(Me("ModeSelect3"), String)
        End Get
        Set(ByVal value As String)
            Me("ModeSelect3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property PollTimerEnabled() As Boolean
        Get
            Return CType(Me("PollTimerEnabled"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("PollTimerEnabled") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property PollFrequency_m() As Integer
        Get
            Return CType(Me("PollFrequency_m"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("PollFrequency_m") = value
        End Set
    End Property
End Class
