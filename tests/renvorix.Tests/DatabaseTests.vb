Imports renvorix.DataOption
Imports Book = renvorix.Database.Address.Book

''' <summary>D1 table classes, D2 procedure wrappers of renvorix.Database.</summary>
Public Class DatabaseTests
    <Fact>
    Public Sub TableClassStringsRunOnATableOfThatName()
        ' The insert names the table Address_Book, so Book.ToString must produce that name. The
        ' columns match what Book's members are expected to resolve to.
        Sql("drop table if exists " & Book.ToString & "; create table " & Book.ToString & " (id int primary key, Name varchar(20), Sex varchar(2), WorkPlace varchar(20), GroupID int, GroupPath varchar(20), NameSpell varchar(20), CreatTime timestamp); insert into Address_Book (id, Name) values (1, 'Li'), (2, 'Wang')")
        renvorix.My.MyDB.MainDataoption = DsnOption()
        ' GetDataOption must hand back an option that reaches the DSN set as the main option on
        ' the line before.
        Dim dp As SuperOption = renvorix.My.MyDB.GetDataOption()
        ' UpdateString and DeleteString return statement prefixes only. The test appends the SET
        ' and WHERE parts itself, so any change to their trailing text breaks these
        ' concatenations.
        Assert.Equal("Success", dp.ExecuteSQL(Book.UpdateString() & Book.Name & "='Zhao' where " & Book.id & "=1").Message)
        Assert.Equal("Success", dp.ExecuteSQL(Book.DeleteString() & " where " & Book.id & "=2").Message)
        Dim dt As DataTable = dp.ExecuteSQL(Book.SelectString()).DT
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("Zhao", dt.Rows(0)(Book.Name))
        ' SelectString with a column list must yield a result that has the id column and the one
        ' remaining row.
        Assert.Equal(1, dp.ExecuteSQL(Book.SelectString(Book.id & "," & Book.Name)).DT.Columns(Book.id).Table.Rows.Count)
    End Sub

    <Fact>
    Public Sub ProcedureWrapperSendsItsExecStringThroughMyDB()
        ' Text arguments are wrapped in single quotes with inner quotes doubled, so the filter's
        ' own quotes become '' and O'Neil becomes O''Neil. Numbers stay bare and Nothing becomes
        ' ''.
        Dim execString As String = renvorix.Database.Sta.RetailByBill.GetExecString("name='O'Neil'", "k", "1", "20")
        Assert.Equal("Sta_RetailByBill 'name=''O''Neil''','k','1','20'", execString)
        Assert.Equal("Mem_Merge 1,2,'op'", renvorix.Database.Mem.Merge.GetExecString(1, 2, "op"))
        Assert.Equal("Oper_ProductClipboardRecordAdd 1,2,3,4,5,'',''", renvorix.Database.Oper.ProductClipboardRecordAdd.GetExecString(1, 2, 3, 4, 5, Nothing, Nothing))

        ' A web service data option whose server records the SQL it is sent and answers with a message.
        Dim listener As New Net.HttpListener
        ' A random port from 20000 to 39999 lowers the chance of clashing with another listener;
        ' the upper bound of Random.Next is exclusive.
        Dim port As Integer = New Random().Next(20000, 40000)
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Dim received As String = ""
        ' Only one request is served. The callback reads the SOAP body, keeps the SqlText
        ' element's value, and answers with a minimal ExecuteSQLResponse whose Message the option
        ' should pass back.
        listener.BeginGetContext(Sub(ar)
                                     Dim ctx = listener.EndGetContext(ar)
                                     Dim body As String = New IO.StreamReader(ctx.Request.InputStream).ReadToEnd()
                                     received = Xml.Linq.XDocument.Parse(body).Descendants("{http://tempuri.org/}SqlText").First().Value
                                     Dim answer As Byte() = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><ExecuteSQLResponse xmlns=""http://tempuri.org/""><ExecuteSQLResult><Message>procedure answered</Message></ExecuteSQLResult></ExecuteSQLResponse></soap:Body></soap:Envelope>")
                                     ctx.Response.ContentType = "text/xml; charset=utf-8"
                                     ctx.Response.OutputStream.Write(answer, 0, answer.Length)
                                     ctx.Response.Close()
                                 End Sub, Nothing)
        Try
            Dim ws As New SuperOption With {.DatabaseType = SuperOption.DatabaseTypes.WebService}
            ws.ConnectionParameter.ServerAddress = "127.0.0.1:" & port
            ws.ConnectionParameter.NetKey = 12345
            renvorix.My.MyDB.MainDataoption = ws
            ' Exec sends its exec string through MyDB's main option, here the web service. So the
            ' SQL the server receives must equal the string GetExecString built.
            Dim r As renvorix.ReturnResult = renvorix.Database.Sta.RetailByBill.Exec("name='O'Neil'", "k", "1", "20")
            Assert.Equal("procedure answered", r.Message)
            Assert.Equal(execString, received)
        Finally
            ' Closing in Finally releases the port even when an assertion fails.
            listener.Close()
        End Try
    End Sub
End Class
