Imports System.IO
Imports System.Reflection

''' <summary>
''' Test helpers: fresh settings and devices file per test, the main window opened as the program
''' opens it, events raised through the controls' own On* methods, and the program's modal windows
''' answered while they are open.
''' </summary>
Friend Module Harness
    Public Const A As String = "6A00000012345641"
    Public Const B As String = "7B00000012345641"
    Public Const C As String = "1100000012345628"
    Public ReadOnly EntryA As String = A & " {DS9490} [USB1]"
    Public ReadOnly EntryB As String = B & " {DS9490} [USB2]"
    Public ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "moistroom-tests")

    Private WithEvents Watcher As Timer
    Private ReadOnly Handlers As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Public MessageBoxes As Integer

    ''' <summary>Writes the 1-Wire stand-in's devices file: "PORT ADDRESS CELSIUS HUMIDITY" lines.</summary>
    Public Sub Devices(ParamArray lines() As String)
        Directory.CreateDirectory(Work)
        Dim file As String = Path.Combine(Work, "devices.txt")
        IO.File.WriteAllLines(file, lines)
        Environment.SetEnvironmentVariable("ONEWIRE_DEVICES", file)
    End Sub

    ''' <summary>Saved settings back to their defaults, ready for a test to set what it needs.</summary>
    Public Function Fresh() As Settings1
        ' Every setting back to the default its declaration gives.
        For Each p As PropertyInfo In GetType(Settings1).GetProperties()
            Dim d = p.GetCustomAttribute(Of Configuration.DefaultSettingValueAttribute)()
            If d IsNot Nothing Then Settings1.Default(p.Name) = ComponentModel.TypeDescriptor.GetConverter(p.PropertyType).ConvertFromInvariantString(d.Value)
        Next
        Settings1.Default.File = Path.Combine(Work, "readings.csv")
        IO.File.Delete(Settings1.Default.File)
        Handlers.Clear()
        MessageBoxes = 0
        If Watcher IsNot Nothing Then Watcher.Dispose()
        Watcher = New Timer With {.Interval = 50, .Enabled = True}
        Return Settings1.Default
    End Function

    Public Function Open() As Form1
        Dim f As New Form1
        f.Show()
        Pump()
        Return f
    End Function

    Public Sub Done(ByVal f As Form)
        f.Close()
        f.Dispose()
        Pump()
    End Sub

    Public Sub Pump(Optional ByVal times As Integer = 5)
        For i = 1 To times
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 5) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        While Not condition() AndAlso Date.Now < until
            Pump(1)
        End While
        Return condition()
    End Function

    ''' <summary>Raises an event the way the control itself does, e.g. Raise(button, "OnClick").</summary>
    Public Sub Raise(ByVal target As Object, ByVal method As String, Optional ByVal args As EventArgs = Nothing)
        Dim m As MethodInfo = target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        m.Invoke(target, New Object() {If(args, EventArgs.Empty)})
        Pump(1)
    End Sub

    Public Sub Click(ByVal target As Object)
        Raise(target, "OnClick")
    End Sub

    ''' <summary>Clicks the button with this text anywhere in a window, e.g. a file dialog's "Save".</summary>
    Public Sub Press(ByVal window As Control, ByVal text As String)
        For Each c As Control In window.Controls
            If TypeOf c Is Button AndAlso c.Text = text Then DirectCast(c, Button).PerformClick() : Exit Sub
            Press(c, text)
        Next
    End Sub

    ''' <summary>Types one key into a box; returns True when the box let it through.</summary>
    Public Function KeyAccepted(ByVal box As Control, ByVal key As Char) As Boolean
        Dim e As New KeyPressEventArgs(key)
        Raise(box, "OnKeyPress", e)
        Return Not e.Handled
    End Function

    ''' <summary>Answers the next modal window of type T, once, while it is open.</summary>
    Public Sub Answer(Of T As Form)(ByVal act As Action(Of T))
        Handlers.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) act(DirectCast(f, T))))
    End Sub

    ''' <summary>Closes message boxes and hands other windows to the waiting answers.</summary>
    Private Sub Watcher_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Watcher.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If f.GetType().Name.Contains("MessageBox") Then
                MessageBoxes += 1
                f.Close()
                Continue For
            End If
            Dim i As Integer = Handlers.FindIndex(Function(h) h.Key.IsInstanceOfType(f) AndAlso Not TypeOf f Is Form1)
            If i < 0 Then Continue For
            Dim act = Handlers(i).Value
            Handlers.RemoveAt(i)
            ' Run outside this tick, so message boxes the answer opens are still closed.
            f.BeginInvoke(act, f)
        Next
    End Sub

    Public ReadOnly StandIns As String = If(Environment.GetEnvironmentVariable("STANDINS"), "/tmp/moistroom-standins")

    ''' <summary>Runs SQL on the PostgreSQL database behind the remote-server stand-ins.</summary>
    Public Function Pg(ByVal sql As String) As Object
        Using c As New Npgsql.NpgsqlConnection("Host=127.0.0.1;Database=moistroom;Username=moistroom;Password=moistroom")
            c.Open()
            Using cmd As New Npgsql.NpgsqlCommand(sql, c)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>The mails the SMTP server has kept so far, each as its raw text, oldest first.</summary>
    Public Function Mails() As List(Of String)
        Dim folder As String = Path.Combine(StandIns, "mail", "new")
        If Not Directory.Exists(folder) Then Return New List(Of String)
        Return Directory.GetFiles(folder).OrderBy(Function(n) IO.File.GetLastWriteTimeUtc(n)).Select(Function(n) IO.File.ReadAllText(n)).ToList()
    End Function

    Public Const Port0 As String = "/dev/ttyUSB0"
    Public Const Port1 As String = "/dev/ttyUSB1"

    ''' <summary>Lines the relay box stand-in has received so far, e.g. "ttyUSB0 N1".</summary>
    Public Function Relay() As List(Of String)
        Dim file As String = Path.Combine(StandIns, "relay.log")
        If Not IO.File.Exists(file) Then Return New List(Of String)
        Using r As New StreamReader(New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Return r.ReadToEnd().Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).ToList()
        End Using
    End Function

    ''' <summary>The relay lines after the first <paramref name="before"/>, once the box has logged them.</summary>
    Public Function RelaySince(ByVal before As Integer, Optional ByVal atLeast As Integer = 0) As List(Of String)
        WaitFor(Function() Relay().Count >= before + atLeast, 3)
        Pump(10)
        Return Relay().Skip(before).ToList()
    End Function

    Public Function Log(ByVal f As Form1) As String
        Return f.tboxMessage.Text
    End Function
End Module
