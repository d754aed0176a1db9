''' <summary>Readings recorded on the remote server, SQL Server or DB2, read back from PostgreSQL.</summary>
Public Class RemoteTests

    Private Function Remote(ByVal type As String, ByVal port As String) As Settings1
        ' 21.22 C shows 70.2 F, 21.67 C shows 71.
        Devices("USB1 " & A & " 21.22 60.0", "USB2 " & B & " 21.67 70.0")
        ' Both tables are emptied, so row counts and log_id numbering start over for each test.
        Pg("TRUNCATE room_log; TRUNCATE ixrivo.moist_room")
        Dim s = Fresh()
        s.Channel1Active = True : s.Sensor1 = EntryA : s.Channel2Active = True : s.Sensor2 = EntryB
        ' The SQL Server and DB2 settings both reach the PostgreSQL database, on ports 1433 and
        ' 5432, and record room 7.
        s.REMOTE_ON = True : s.REMOTE_DatabaseTpye = type : s.REMOTE_DataSource = "127.0.0.1" : s.REMOTE_Port = port
        s.REMOTE_Database = "moistroom" : s.REMOTE_UserID = "moistroom" : s.REMOTE_Password = "moistroom"
        s.REMOTE_Room1 = 7
        s.Save()
        Return s
    End Function

    <Fact>
    Public Sub SqlServerGetsTheAverageOfTheActiveChannels()
        Remote("SQLServer", "1433")
        Dim f = Open()
        Click(f.Button3)
        Assert.Contains("Msg 33", Log(f))
        Assert.Equal(1L, Pg("SELECT count(*) FROM room_log"))
        ' Both channels go into one row. Temperature is (70.2 + 71) / 2 = 70.6. Humidity is 63.0,
        ' from 60.0 and 70.0 shown as 58 and 68. The host name is the source.
        Assert.Equal("7|70.6|63.0|" & Net.Dns.GetHostName(), Pg("SELECT concat_ws('|', room_id, temp, humidity, source) FROM room_log"))
        Done(f)
    End Sub

    <Fact>
    Public Sub Db2GetsNumberedRowsOfChannelOne()
        Remote("DB2", "5432")
        Dim f = Open()
        Click(f.Button3)
        Click(f.Button3)
        ' Two starts give rows numbered 1 and 2, each holding only channel 1's 70.2 and 58.0.
        Assert.Equal("1|7|70.2|58.0,2|7|70.2|58.0", Pg("SELECT string_agg(concat_ws('|', log_id, room_id1, temp1, humidity1), ',' ORDER BY log_id) FROM ixrivo.moist_room"))
        Assert.Equal(Net.Dns.GetHostName(), Pg("SELECT min(from_pc) FROM ixrivo.moist_room"))
        Done(f)
    End Sub

    <Fact>
    Public Sub WrongPasswordOrRemoteOffWritesNothing()
        Remote("SQLServer", "1433").REMOTE_Password = "wrong"
        Dim f = Open()
        Click(f.Button3)
        Assert.Contains("Error Code 33", Log(f))
        Settings1.Default.REMOTE_Password = "moistroom"
        Settings1.Default.REMOTE_ON = False
        ' The password is back, but remote is off, so this start writes nothing. The zero count
        ' also shows the failed first start wrote no row.
        Click(f.Button3)
        Assert.Equal(0L, Pg("SELECT count(*) FROM room_log"))
        Done(f)
    End Sub
End Class
