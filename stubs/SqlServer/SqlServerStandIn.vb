' STAND-IN for SQL Server, a server that can't be had here. It speaks just enough TDS (written from
' the MS-TDS protocol documentation, TDS 7.2 and later) for SqlClient's PRELOGIN, LOGIN7 and a
' parameterised insert sent as RPC sp_executesql, and hands both the login and the statement on to
' PostgreSQL through Npgsql: LOGIN7's user, password and database open an NpgsqlConnection, and the
' statement runs there with its @name parameters bound as Npgsql parameters of the same names. The
' parameters are of the types the program sends: int (INTN), decimal (DECIMALN/NUMERICN) and string
' (NVARCHAR). No TLS (PRELOGIN answers ENCRYPT_NOT_SUP), no result sets, no transactions, no MARS.
' Usage: mono SqlServerStandIn.exe [port] [pgHost] [pgPort]   (defaults 1433 127.0.0.1 5432)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports Npgsql

Module SqlServerStandIn
    Friend PgHost As String = "127.0.0.1"
    Friend PgPort As Integer = 5432
    Private Counter As Integer

    Sub Main(args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 1433)
        If args.Length > 1 Then PgHost = args(1)
        If args.Length > 2 Then PgPort = CInt(args(2))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Log($"listening on 127.0.0.1:{port}, passing on to PostgreSQL at {PgHost}:{PgPort}")
        Do
            Dim s As New Session(listener.AcceptTcpClient(), Interlocked.Increment(Counter))
            Dim t As New Thread(AddressOf s.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    Sub Log(msg As String)
        Console.WriteLine(DateTime.Now.ToString("HH:mm:ss") & " " & msg.Replace(vbCr, " ").Replace(vbLf, " "))
    End Sub
End Module

' Reads little-endian fields from a TDS message.
Class Reader
    Private ReadOnly B As Byte()
    Public Pos As Integer
    Sub New(b As Byte(), pos As Integer)
        Me.B = b : Me.Pos = pos
    End Sub
    ReadOnly Property AtEnd As Boolean
        Get
            Return Pos >= B.Length
        End Get
    End Property
    Function U8() As Byte
        Pos += 1 : Return B(Pos - 1)
    End Function
    Function U16() As Integer
        Pos += 2 : Return BitConverter.ToUInt16(B, Pos - 2)
    End Function
    Function I32() As Integer
        Pos += 4 : Return BitConverter.ToInt32(B, Pos - 4)
    End Function
    Function Bytes(n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Buffer.BlockCopy(B, Pos, r, 0, n) : Pos += n : Return r
    End Function
    Function Chars(n As Integer) As String
        Return Encoding.Unicode.GetString(Bytes(n * 2))
    End Function

    ' One RPC parameter: TYPE_INFO then the value. Nothing means NULL.
    Function Value() As Object
        Dim t As Byte = U8()
        Select Case t
            Case &H26                                                    ' INTN
                U8()
                Dim n As Integer = U8()
                If n = 0 Then Return Nothing
                Dim d As Byte() = Bytes(n)
                Select Case n
                    Case 1 : Return CShort(d(0))
                    Case 2 : Return BitConverter.ToInt16(d, 0)
                    Case 4 : Return BitConverter.ToInt32(d, 0)
                    Case Else : Return BitConverter.ToInt64(d, 0)
                End Select
            Case &H6A, &H6C                                              ' DECIMALN, NUMERICN
                U8() : U8()
                Dim scale As Byte = U8()
                Dim n As Integer = U8()
                If n = 0 Then Return Nothing
                Dim positive As Boolean = U8() = 1
                Dim m(15) As Byte
                Buffer.BlockCopy(Bytes(n - 1), 0, m, 0, n - 1)
                ' Decimals that need the top four magnitude bytes (above about 7.9e28), or that
                ' have a scale over 28, are refused here. SQL Server accepts precision up to 38.
                If BitConverter.ToInt32(m, 12) <> 0 OrElse scale > 28 Then Throw New NotSupportedException("decimal value too large for the stand-in")
                Return New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), Not positive, scale)
            Case &HE7                                                    ' NVARCHAR
                U16() : Bytes(5)                                         ' max length, collation
                Dim n As Integer = U16()
                Return If(n = &HFFFF, Nothing, Encoding.Unicode.GetString(Bytes(n)))
            Case Else
                Throw New NotSupportedException($"TDS type 0x{t:X2} not supported by the stand-in")
        End Select
    End Function
End Class

' One client connection and its PostgreSQL connection.
Class Session
    Private ReadOnly Client As TcpClient
    Private ReadOnly Id As Integer
    Private Net As NetworkStream
    Private Pg As NpgsqlConnection
    Private PacketSize As Integer = 4096

    Sub New(client As TcpClient, id As Integer)
        Me.Client = client : Me.Id = id
    End Sub

    Sub Run()
        Try
            Net = Client.GetStream()
            Log($"#{Id} connection from {Client.Client.RemoteEndPoint}")
            Do
                Dim type As Byte
                Dim msg As Byte() = ReadMessage(type)
                If msg Is Nothing Then Exit Do
                ' Only PRELOGIN, LOGIN7 and RPC messages are served. A SQL batch or an attention
                ' message gets an error reply in this stub, where SQL Server would run or cancel
                ' it.
                Select Case type
                    Case &H12 : Send(AddressOf PreloginResponse)
                    Case &H10 : If Not Login(msg) Then Exit Do
                    Case &H3 : Rpc(msg)
                    Case Else
                        Log($"#{Id} unknown packet type 0x{type:X2} ({msg.Length} bytes)")
                        Fail(&HFD, 16, $"TDS packet type 0x{type:X2} not supported by the stand-in")
                End Select
            Loop
        Catch ex As Exception
            Log($"#{Id} error: {ex.Message}")
        Finally
            If Pg IsNot Nothing Then Pg.Dispose()
            Client.Close()
            Log($"#{Id} closed")
        End Try
    End Sub

    ' A whole message: packets of 8-byte header (type, status, big-endian length, ...) until EOM.
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Using ms As New MemoryStream()
            Dim hdr(7) As Byte
            Do
                If Not ReadFully(hdr, 8) Then Return Nothing
                type = hdr(0)
                Dim body(((CInt(hdr(2)) << 8) Or hdr(3)) - 9) As Byte
                If Not ReadFully(body, body.Length) Then Return Nothing
                ms.Write(body, 0, body.Length)
                If (hdr(1) And 1) = 1 Then Return ms.ToArray()
            Loop
        End Using
    End Function

    Private Function ReadFully(buf As Byte(), count As Integer) As Boolean
        Dim got As Integer = 0
        While got < count
            Dim n As Integer = Net.Read(buf, got, count - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    ' Sends one tabular-result message, split into packets no larger than the packet size.
    Private Sub Send(fill As Action(Of BinaryWriter))
        Dim data As Byte() = Build(fill)
        ' Replies are cut at 4096 bytes whatever size LOGIN7 negotiated, where SQL Server uses the
        ' negotiated size. With PacketSize 8000, each packet still carries at most 4088 data
        ' bytes.
        Dim room As Integer = Math.Min(PacketSize, 4096) - 8
        Dim off As Integer = 0, packetId As Integer = 1
        Do
            Dim n As Integer = Math.Min(room, data.Length - off)
            Dim last As Boolean = off + n >= data.Length
            Dim hdr As Byte() = {4, CByte(If(last, 1, 0)), CByte((n + 8) >> 8), CByte((n + 8) And 255), 0, CByte(Id Mod 256), CByte(packetId Mod 256), 0}
            Net.Write(hdr, 0, 8) : Net.Write(data, off, n)
            off += n : packetId += 1
        Loop Until off >= data.Length
        Net.Flush()
    End Sub

    Private Shared Function Build(fill As Action(Of BinaryWriter)) As Byte()
        Using ms As New MemoryStream(), w As New BinaryWriter(ms)
            fill(w) : w.Flush() : Return ms.ToArray()
        End Using
    End Function

    Private Shared Sub BVarChar(w As BinaryWriter, s As String)
        w.Write(CByte(s.Length)) : w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

    ' A token whose body is preceded by a USHORT length.
    Private Shared Sub Token(w As BinaryWriter, tok As Byte, fill As Action(Of BinaryWriter))
        Dim body As Byte() = Build(fill)
        w.Write(tok) : w.Write(CUShort(body.Length)) : w.Write(body)
    End Sub

    Private Shared Sub EnvChange(w As BinaryWriter, type As Byte, newValue As String, oldValue As String)
        Token(w, &HE3, Sub(b)
                           b.Write(type) : BVarChar(b, newValue) : BVarChar(b, oldValue)
                       End Sub)
    End Sub

    Private Sub Done(w As BinaryWriter, tok As Byte, status As Integer, count As Long)
        w.Write(tok) : w.Write(CUShort(status)) : w.Write(CUShort(0)) : w.Write(count)
    End Sub

    Private Sub ErrorToken(w As BinaryWriter, number As Integer, severity As Byte, msg As String)
        If msg.Length > 2000 Then msg = msg.Substring(0, 2000)
        Token(w, &HAA, Sub(b)
                           b.Write(number) : b.Write(CByte(1)) : b.Write(severity)
                           b.Write(CUShort(msg.Length)) : b.Write(Encoding.Unicode.GetBytes(msg))
                           BVarChar(b, "SqlServerStandIn") : BVarChar(b, "")
                           b.Write(1)
                       End Sub)
    End Sub

    ' ERROR token then a DONE-type token with the error bit: SqlClient raises a SqlException.
    Private Sub Fail(doneToken As Byte, severity As Byte, msg As String, Optional number As Integer = 50000)
        Log($"#{Id} error sent: {msg}")
        Send(Sub(w)
                 ErrorToken(w, number, severity, msg)
                 Done(w, doneToken, &H2, 0)
             End Sub)
    End Sub

    ' PRELOGIN answer: option table (token, big-endian offset and length) ended by 0xFF, then the data.
    Private Sub PreloginResponse(w As BinaryWriter)
        Dim opts As Byte()() = {
            New Byte() {&HF, 0, 7, &HD0, 0, 0},   ' VERSION 15.0.2000.0
            New Byte() {2},                       ' ENCRYPTION: ENCRYPT_NOT_SUP
            New Byte() {0},                       ' INSTOPT: instance ok
            New Byte() {},                        ' THREADID
            New Byte() {0}}                       ' MARS off
        Dim off As Integer = opts.Length * 5 + 1
        For i As Integer = 0 To opts.Length - 1
            w.Write(CByte(i)) : w.Write(CByte(off >> 8)) : w.Write(CByte(off And 255))
            w.Write(CByte(0)) : w.Write(CByte(opts(i).Length))
            off += opts(i).Length
        Next
        w.Write(CByte(&HFF))
        For Each o As Byte() In opts : w.Write(o) : Next
    End Sub

    Private Function Login(m As Byte()) As Boolean
        Dim version As UInteger = BitConverter.ToUInt32(m, 4)
        Dim asked As Integer = BitConverter.ToInt32(m, 8)
        If asked >= 512 Then PacketSize = Math.Min(asked, 32767)
        Dim user As String = Field(m, 40), db As String = Field(m, 68)
        Dim pwd As Byte() = New Byte(BitConverter.ToUInt16(m, 46) * 2 - 1) {}
        Buffer.BlockCopy(m, BitConverter.ToUInt16(m, 44), pwd, 0, pwd.Length)
        For i As Integer = 0 To pwd.Length - 1                        ' undo the obfuscation: XOR 0xA5, swap nibbles
            Dim b As Integer = pwd(i) Xor &HA5
            pwd(i) = CByte(((b << 4) Or (b >> 4)) And &HFF)
        Next
        Dim csb As New NpgsqlConnectionStringBuilder With {
            .Host = PgHost, .Port = PgPort, .Username = user, .Password = Encoding.Unicode.GetString(pwd)}
        If db <> "" Then csb.Database = db
        Try
            Pg = New NpgsqlConnection(csb.ConnectionString)
            Pg.Open()
        Catch ex As Exception
            If Pg IsNot Nothing Then Pg.Dispose() : Pg = Nothing
            Dim why As String = If(ex.InnerException Is Nothing, ex.Message, ex.Message & ": " & ex.InnerException.Message)
            Fail(&HFD, 14, $"Login failed for user '{user}': {why}", 18456)
            Return False
        End Try
        Dim dbName As String = Pg.Database
        Log($"#{Id} login {user}@{dbName} ok (TDS 0x{version:X8}, packet size {PacketSize})")
        Send(Sub(w)
                 ' The old database "master", the collation and us_english are fixed here,
                 ' whatever the login asked for. SQL Server reports the session's own values.
                 EnvChange(w, 1, dbName, "master")
                 Token(w, &HE3, Sub(b)                                                  ' collation: Latin1 CI_AS
                                    b.Write(CByte(7)) : b.Write(CByte(5)) : b.Write(New Byte() {9, 4, &HD0, 0, &H34}) : b.Write(CByte(0))
                                End Sub)
                 EnvChange(w, 2, "us_english", "")
                 EnvChange(w, 4, PacketSize.ToString(), "4096")
                 Token(w, &HAD, Sub(b)                                                  ' LOGINACK
                                    b.Write(CByte(1))
                                    ' This echoes the client's own TDS version back, where SQL
                                    ' Server answers with the version it agrees to.
                                    b.Write(New Byte() {CByte(version >> 24), CByte((version >> 16) And 255), CByte((version >> 8) And 255), CByte(version And 255)})
                                    BVarChar(b, "SqlServerStandIn")
                                    b.Write(New Byte() {15, 0, 7, &HD0})
                                End Sub)
                 Done(w, &HFD, 0, 0)
             End Sub)
        Return True
    End Function

    Private Shared Function Field(m As Byte(), at As Integer) As String
        Return Encoding.Unicode.GetString(m, BitConverter.ToUInt16(m, at), BitConverter.ToUInt16(m, at + 2) * 2)
    End Function

    Private Sub Rpc(m As Byte())
        Try
            Dim r As New Reader(m, BitConverter.ToInt32(m, 0))                     ' skip ALL_HEADERS
            Dim nameLen As Integer = r.U16()
            Dim proc As String = If(nameLen = &HFFFF, "#" & r.U16(), r.Chars(nameLen))
            r.U16()                                                                ' option flags
            Dim names As New List(Of String), values As New List(Of Object)
            While Not r.AtEnd
                Dim b As Byte = r.U8()
                If b = &H80 OrElse b = &HFF Then Exit While                        ' further batched RPCs: ignored
                names.Add(r.Chars(b))
                r.U8()                                                             ' status flags
                values.Add(r.Value())
            End While
            ' "#10" is the well-known procedure ID of sp_executesql. Any other procedure errors
            ' here, where SQL Server would run it.
            If proc <> "#10" AndAlso Not proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException($"RPC {proc} not supported by the stand-in (only sp_executesql)")
            End If
            If Pg Is Nothing Then Throw New InvalidOperationException("not logged in")
            Using cmd As New NpgsqlCommand(CStr(values(0)), Pg)
                For i As Integer = 2 To names.Count - 1                            ' 0 = @stmt, 1 = @params
                    ' The statement runs on PostgreSQL as sent, so syntax that only T-SQL accepts
                    ' fails here.
                    cmd.Parameters.AddWithValue(names(i).TrimStart("@"c), If(values(i), DBNull.Value))  ' NULLs untyped, as SQL Server converts them
                Next
                ' Runs the statement on PostgreSQL and answers DONEPROC with the row count.
                Dim n As Integer = cmd.ExecuteNonQuery()
                Log($"#{Id} rpc sp_executesql ({names.Count - 2} params): {cmd.CommandText} -> {n} row(s)")
                Send(Sub(w) Done(w, &HFE, If(n >= 0, &H10, 0), Math.Max(n, 0)))
            End Using
        Catch ex As Exception When Not TypeOf ex Is IOException    ' a dropped client is not answered
            Fail(&HFE, 16, ex.Message)
        End Try
    End Sub
End Class
