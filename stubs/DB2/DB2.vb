' STAND-IN for IBM.Data.DB2, the client of a DB2 server that can't be had here. It holds only the
' members MoistRoom2 calls and hands each statement on to PostgreSQL through Npgsql: the DB2
' connection string's Database, User ID, Password and Server=host:port become Npgsql's, and the
' positional ? markers bind the parameters in the order they were added.
Imports System.Text
Imports Npgsql

Namespace IBM.Data.DB2
    Public Class DB2Connection
        Implements IDisposable
        Friend ReadOnly Connection As NpgsqlConnection

        Public Sub New(ByVal connectionString As String)
            Dim pg As New NpgsqlConnectionStringBuilder()
            For Each part As String In connectionString.Split(";"c)
                Dim eq As Integer = part.IndexOf("="c)
                If eq < 0 Then Continue For
                Dim value As String = part.Substring(eq + 1).Trim()
                ' Only these keys are read in this stub. Any other keyword is dropped, whereas the
                ' IBM client also honours keywords such as pooling and timeout settings.
                Select Case part.Substring(0, eq).Trim().ToUpperInvariant()
                    Case "DATABASE" : pg.Database = value
                    Case "USER ID", "UID" : pg.Username = value
                    Case "PASSWORD", "PWD" : pg.Password = value
                    Case "SERVER"
                        Dim colon As Integer = value.LastIndexOf(":"c)
                        If colon < 0 Then
                            pg.Host = value
                        Else
                            pg.Host = value.Substring(0, colon)
                            pg.Port = CInt(value.Substring(colon + 1))
                        End If
                End Select
            Next
            Connection = New NpgsqlConnection(pg.ConnectionString)
        End Sub

        Public Sub Open()
            Connection.Open()
        End Sub

        Public Sub Close()
            Connection.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Connection.Dispose()
        End Sub
    End Class

    Public Class DB2Parameter
        Public ReadOnly ParameterName As String
        Public ReadOnly Value As Object

        Public Sub New(ByVal parameterName As String, ByVal value As Object)
            Me.ParameterName = parameterName
            Me.Value = value
        End Sub
    End Class

    Public Class DB2ParameterCollection
        Friend ReadOnly Items As New List(Of DB2Parameter)

        Public Function Add(ByVal parameter As DB2Parameter) As DB2Parameter
            Items.Add(parameter)
            Return parameter
        End Function
    End Class

    Public Class DB2Command
        Private ReadOnly commandText As String
        Private ReadOnly connection As DB2Connection
        Public ReadOnly Parameters As New DB2ParameterCollection()

        Public Sub New(ByVal commandText As String, ByVal connection As DB2Connection)
            Me.commandText = commandText
            Me.connection = connection
        End Sub

        ''' <summary>
        ''' Apart from the markers, the statement runs on PostgreSQL exactly as written, so SQL that
        ''' only DB2 accepts fails here.
        ''' </summary>
        Public Function ExecuteNonQuery() As Integer
            ' Each ? outside a quoted literal becomes @p1, @p2, ... in turn.
            Dim sql As New StringBuilder()
            Dim inQuote As Boolean = False
            Dim n As Integer = 0
            For Each c As Char In commandText
                If c = "'"c Then inQuote = Not inQuote
                If c = "?"c AndAlso Not inQuote Then
                    n += 1
                    sql.Append("@p" & n)
                Else
                    sql.Append(c)
                End If
            Next
            Using cmd As New NpgsqlCommand(sql.ToString(), connection.Connection)
                For i = 0 To Parameters.Items.Count - 1
                    cmd.Parameters.AddWithValue("p" & (i + 1), If(Parameters.Items(i).Value, DBNull.Value))
                Next
                Return cmd.ExecuteNonQuery()
            End Using
        End Function
    End Class
End Namespace
