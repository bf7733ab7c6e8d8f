''' <summary>Starts the CoreService stand-in (stubs/CoreService) beside the test dll on a free port; kills it at the end.</summary>
Public Class CoreServiceHost
    Implements IDisposable
    Public ReadOnly Address As String
    Private ReadOnly Server As Process

    Public Sub New()
        ' Port 0 lets the system pick a free port. The listener is stopped at once so the server
        ' can bind that port.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Address = "127.0.0.1:" & CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim exe As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(CoreServiceHost).Assembly.Location), "CoreService.exe")
        ' The exe path is quoted in case it contains spaces. Standard output is redirected so the
        ' ready line can be read.
        Server = Process.Start(New ProcessStartInfo("mono", """" & exe & """ http://" & Address & "/ " & DsnName) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Blocks until the server prints its ready line, so no request reaches a server that is
        ' not yet listening. Different text fails the fixture.
        Assert.Equal("CoreService stand-in listening on http://" & Address & "/", Server.StandardOutput.ReadLine())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
        ' Waiting for exit makes sure the process has ended before disposal returns.
        Server.WaitForExit()
    End Sub
End Class

''' <summary>The methods ExecuteMethod and LoadMethod call in this dll, which lies beside the stand-in.</summary>
Public Class WsTarget
    Public Function Greet(ByVal name As String) As String
        Return "Hello " & name
    End Function
    Public Function Refuse(ByVal name As String) As ReturnResult
        Return New ReturnResult With {.Message = "No " & name}
    End Function
    Public Function Fail(ByVal name As String) As String
        Throw New InvalidOperationException("Failed " & name)
    End Function
    ''' <summary>
    ''' The sorted copy becomes the result's DT.
    ''' </summary>
    Public Function Sorted(ByVal dt As DataTable) As DataTable
        Return New DataView(dt, "", "name", DataViewRowState.CurrentRows).ToTable("sorted")
    End Function
End Class

''' <summary>SuperOption in WebService mode against the CoreService stand-in on the DSN.</summary>
Public Class CoreServiceTests
    Implements IClassFixture(Of CoreServiceHost)
    Private ReadOnly Host As CoreServiceHost

    Public Sub New(ByVal host As CoreServiceHost)
        Me.Host = host
    End Sub

    Private Function Ws() As DataOption.SuperOption
        Dim so As New DataOption.SuperOption With {.DatabaseType = DataOption.SuperOption.DatabaseTypes.WebService}
        so.ConnectionParameter.ServerAddress = Host.Address
        so.ConnectionParameter.NetKey = 20240601
        Return so
    End Function

    ''' <summary>A table with the columns of the database table name and one added row of values.</summary>
    Private Function Table(ByVal name As String, ByVal ParamArray values() As Object) As DataTable
        ' Clone copies only the columns of the table read back over the web service. The added row
        ' is in state Added, so Update inserts it. For example, Table("ws_update", 1, "Ann") gives
        ' one row to insert.
        Dim t As DataTable = Ws().ExecuteSQL("select * from " & name).DT.Clone()
        t.TableName = name
        t.Rows.Add(values)
        Return t
    End Function

    Private Shared Function Names(ByVal t As DataTable) As String()
        Return t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("name"))).ToArray()
    End Function

    <Fact>
    Public Sub ExecuteSQLReturnsTheRowsOrTheErrorTextAndCancelAbortsARunningCall()
        Dim r As ReturnResult = Ws().ExecuteSQL("select 'b' as name union all select 'a' order by name")
        Assert.Equal("Success", r.Message)
        Assert.Equal({"a", "b"}, Names(r.DT))
        Dim bad As ReturnResult = Ws().ExecuteSQL("select * from ws_missing")
        Assert.Contains("ws_missing", bad.Message)
        ' The web-service error text must equal the one the DSN gives directly.
        Assert.Equal(DsnOption().ExecuteSQL("select * from ws_missing").Message, bad.Message)
        Dim secure As DataOption.SuperOption = Ws()
        secure.ConnectionParameter.ServerAddress = "https://erp.example/WebServices/CoreService.asmx"
        ' A full https address is expected to be used unchanged as the service URL.
        Assert.Equal(secure.ConnectionParameter.ServerAddress, secure.WebServiceURL())

        Dim so As DataOption.SuperOption = Ws()
        ' Cancelling while nothing runs must not throw.
        so.CancelExecuteSQL()
        ' pg_sleep(5) holds the call for five seconds. Cancelling after one second must end it
        ' within three, with a message other than Success.
        Dim running As Task(Of ReturnResult) = Task.Run(Function() so.ExecuteSQL("select pg_sleep(5)"))
        Threading.Thread.Sleep(1000)
        so.CancelExecuteSQL()
        Assert.True(running.Wait(3000))
        Assert.NotEqual("Success", running.Result.Message)
    End Sub

    <Fact>
    Public Sub UpdateWritesAnAddedRow()
        Sql("create table ws_update (id int primary key, name varchar(20))")
        Try
            Dim t As DataTable = Table("ws_update", 1, "Ann")
            ' A failed Update must leave the row Added, so the next call can still insert it.
            Assert.Contains("ws_nothere", Ws().Update(t, "ws_nothere", "*"))
            Assert.Equal(DataRowState.Added, t.Rows(0).RowState)
            Assert.Equal("Success", Ws().Update(t, "ws_update", "*"))
            Assert.Equal({"Ann"}, Names(Sql("select name from ws_update").DT))
        Finally
            DsnOption().ExecuteSQL("drop table ws_update")
        End Try
    End Sub

    <Fact>
    Public Sub UpdatebyTransactionAndByScriptWriteAllTablesAndTheSqlOrNothing()
        Sql("create table ws_a (id int primary key, name varchar(20))")
        Sql("create table ws_b (id int primary key, name varchar(20))")
        Try
            Dim ds As New DataSet
            ds.Tables.Add(Table("ws_a", 1, "Ann"))
            ds.Tables.Add(Table("ws_b", 1, "Bob"))
            ' The script fails after both tables are written, and the rollback must leave both
            ' tables empty.
            Dim r As String = Ws().UpdatebyTransaction(ds, "delete from ws_nothere")
            Assert.Contains("ws_nothere", r)
            Assert.Empty(Names(Sql("select name from ws_a union all select name from ws_b").DT))

            ' Bob is inserted and then deleted by the script in the same transaction, leaving only
            ' Ann.
            Assert.Equal("Success", Ws().UpdatebyTransaction(ds, "delete from ws_b"))
            Assert.Equal({"Ann"}, Names(Sql("select name from ws_a union all select name from ws_b").DT))

            ds = New DataSet
            ds.Tables.Add(Table("ws_b", 2, "Cid"))
            ' Empty SqlText makes the call only write the tables.
            Assert.Equal("Success", Ws().UpdatebyScript(ds, ""))
            Assert.Equal({"Cid"}, Names(Sql("select name from ws_b").DT))
        Finally
            DsnOption().ExecuteSQL("drop table ws_a, ws_b")
        End Try
    End Sub

    <Fact>
    Public Sub ExecuteMethodAndLoadMethodCallAMethodOfAnAssemblyBesideTheServer()
        Dim r As ReturnResult = Ws().ExecuteMethod("renvorix.Tests.dll", "renvorix.Tests.WsTarget", "Greet", "Ann")
        Assert.Equal({"Success", "Hello Ann"}, {r.Message, r.obj})
        Assert.Equal("No Ann", Ws().ExecuteMethod("renvorix.Tests", "renvorix.Tests.WsTarget", "Refuse", "Ann").Message)
        Assert.Equal("Failed Ann", Ws().ExecuteMethod("renvorix.Tests", "renvorix.Tests.WsTarget", "Fail", "Ann").Message)

        Dim dt As New DataTable("names")
        dt.Columns.Add("name")
        dt.Rows.Add("b")
        dt.Rows.Add("a")
        ' The table has a TableName, which a DataTable needs before it can be serialised.
        r = Ws().LoadMethod("renvorix.Tests", "renvorix.Tests.WsTarget", "Sorted", dt)
        Assert.Equal("Success", r.Message)
        Assert.Equal({"a", "b"}, Names(r.DT))
    End Sub
End Class
