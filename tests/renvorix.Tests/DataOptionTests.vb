Imports renvorix
Imports renvorix.DataOption

''' <summary>L10 SuperOption in DSN mode, L14 DataPager, L15 ConnectionConfigControl.</summary>
Public Class DataOptionTests
    ''' <summary>
    ''' xUnit makes a new instance for every test, so this constructor rebuilds so_goods before each
    ''' one. Every test therefore starts from ids 1 and 2, with quantities 3 and 5.
    ''' </summary>
    Public Sub New()
        Sql("drop table if exists so_goods; create table so_goods (id bigint primary key, name varchar(50), qty int); insert into so_goods values (1, 'Pen', 3), (2, 'Ink', 5)")
    End Sub

    <Fact>
    Public Sub ExecuteSqlReturnsRowsAndErrorsComeBackInMessage()
        ' ExecuteSQL reports failure in Message rather than throwing. The same option first
        ' returns "Success" with rows, then the database's error naming the missing table, then a
        ' "not found" text when ServerAddress names an unknown DSN.
        Dim dp As SuperOption = DsnOption()
        dp.CommandTimeout = 10
        Dim r As ReturnResult = dp.ExecuteSQL("select id, name from so_goods order by id")
        Assert.Equal("Success", r.Message)
        Assert.Equal({"Pen", "Ink"}, r.DT.Rows.Cast(Of DataRow).Select(Function(x) x("name")).ToArray())
        r = dp.ExecuteSQL("select * from no_such_table")
        Assert.Contains("no_such_table", r.Message)
        dp.ConnectionParameter.ServerAddress = "nosuchdsn"
        Assert.Contains("not found", dp.ExecuteSQL("select 1").Message)
        ' The real DSN is put back so that the copy made below carries it.
        dp.ConnectionParameter.ServerAddress = DsnName
        ' CancelExecuteSQL is called after the query has already finished. The test only needs it
        ' to return without throwing.
        dp.CancelExecuteSQL()
        ' ToDataOption must carry the database type and the server address over to the returned
        ' option.
        Dim copy As SuperOption = dp.ToDataOption()
        Assert.Equal(SuperOption.DatabaseTypes.DSN, copy.DatabaseType)
        Assert.Equal(DsnName, copy.ConnectionParameter.ServerAddress)
    End Sub

    <Fact>
    Public Sub UpdateWritesAddedAndChangedRows()
        Dim dp As SuperOption = DsnOption()
        Dim dt As DataTable = dp.GetTableData("so_goods").DT
        ' Rows.Find needs a primary key on the DataTable, so id is made the key. The key is passed
        ' as 1L because id is a bigint column.
        dt.PrimaryKey = {dt.Columns("id")}
        dt.Rows.Find(1L)("qty") = 30
        dt.Rows.Add(3L, "Cap", 7)
        ' Update writes both the changed row (qty 3 to 30) and the added row 3, then accepts the
        ' changes, which is why row 3 reads back as Unchanged.
        Assert.Equal("Success", dp.Update(dt, "so_goods"))
        Assert.Equal(DataRowState.Unchanged, dt.Rows(2).RowState)
        ' With no column given, GetFieldsValue returns the first column of the first row. With a
        ' name, as on the next line, it returns that column.
        Assert.Equal(30, dp.GetFieldsValue("select qty from so_goods where id=1"))
        Assert.Equal("Cap", dp.GetFieldsValue("select * from so_goods where id=3", "name"))
        ' A second Update with no pending changes still reports "Success".
        Assert.Equal("Success", dp.Update(dt, "so_goods"))

        dt.Rows.Add(4L, "Bad", 1)
        ' A failing Update returns the error text and leaves row 4 Added, so the table's changes
        ' are not accepted when the write fails.
        Assert.NotEqual("Success", dp.Update(dt, "no_such_table"))
        Assert.Equal(DataRowState.Added, dt.Rows(3).RowState)
    End Sub

    <Fact>
    Public Sub UpdateValueGetDataAndGetFieldsValueAnswerFromTheTable()
        Dim dp As SuperOption = DsnOption()
        dp.UpdateValue("so_goods", "qty=9", 2)
        Assert.Equal(9, dp.GetData("select qty from so_goods where id=2").Rows(0)(0))
        ' An integer column argument selects by position: column 0 of the first row is id 1,
        ' returned as Long. A query with no rows gives Nothing.
        Assert.Equal(1L, dp.GetFieldsValue("select id, name from so_goods order by id", 0))
        Assert.Null(dp.GetFieldsValue("select name from so_goods where id=99"))
        Dim result As DataTable = Nothing
        ' Unlike ExecuteSQL, GetData shows its error in a message box and returns Nothing. Answer
        ' presses Button1 to close that box and returns its text.
        Dim texts = Answer(Sub() result = dp.GetData("select * from no_such_table"), Click("Button1"))
        Assert.Null(result)
        Assert.Contains("no_such_table", texts(0))
    End Sub

    <Fact>
    Public Sub DataPagerPagesThroughAQueryAndItsToolStripMovesThePage()
        ' Twelve rows with qty 10, 20 … 120 give a sum of 780. With a page size of 5 they form
        ' three pages of 5, 5 and 2 rows.
        Sql("drop table if exists dp_items; create table dp_items (id int primary key, qty int); insert into dp_items select g, g * 10 from generate_series(1, 12) g")
        ' The pager is given no data option of its own, so the shared main option is pointed at
        ' the test DSN first.
        renvorix.My.MyDB.MainDataoption = DsnOption()
        Dim pager As New DataPager With {.PageSize = 5}
        ' WhereString holds three statements: the page query, a row whose RecordCount and
        ' PageCount the pager reads, and a sum that lands in SumDT. Page 3 gives offset (3 - 1) *
        ' 5 = 10, so the first id is 11. The numeric cast makes PageCount ceil(2.4) = 3; integer
        ' division would give 2.
        pager.WhereString = "select * from dp_items /* {KeyName} */ order by id limit {PageSize} offset ({PageIndex} - 1) * {PageSize};" &
            "select count(*) as ""RecordCount"", ceil(count(*) / {PageSize}::numeric) as ""PageCount"" from dp_items;" &
            "select sum(qty) as qty from dp_items"
        Assert.Equal("Success", pager.GetData().Message)
        Assert.Equal(12, pager.RecordCount)
        Assert.Equal(3, pager.PageCount)
        Assert.Equal(1, pager.DT.Rows(0)("id"))
        Assert.Equal(780L, CLng(pager.SumDT.Rows(0)("qty")))

        Using f As New FrmTemplet
            Dim ts As New ToolStrip
            Dim prev As New ToolStripButton With {.Name = "TSB_Prev"}
            Dim nxt As New ToolStripButton With {.Name = "TSB_Next"}
            Dim page As New ToolStripTextBox With {.Name = "TSB_PageTextBox"}
            Dim size As New ToolStripTextBox With {.Name = "TSB_PageSizeTextBox"}
            ' The items carry the names under which the pager is expected to find them on the
            ' strip given to PageToolStrip.
            ts.Items.AddRange({prev, nxt, page, size})
            f.Controls.Add(ts)
            pager.PageToolStrip = ts
            Dim raised As Integer = 0
            ' The pager asks the form to run "PageIndexChange" when the page moves. The handler
            ' counts those requests and reloads, which is what refills DT with the new page.
            AddHandler f.ExecuteMethoded, Sub(s, e)
                                              If e = "PageIndexChange" Then raised += 1
                                              pager.GetData()
                                          End Sub
            f.Show()
            nxt.PerformClick()
            nxt.PerformClick()
            ' This third Next click starts on the last page, 3 of 3, and does not move. So raised
            ' counts two Next moves plus one Prev, which is 3.
            nxt.PerformClick()
            Assert.Equal(3, pager.PageIndex)
            Assert.Equal("3", page.Text)
            Assert.Equal(11, pager.DT.Rows(0)("id"))
            prev.PerformClick()
            Assert.Equal(2, pager.PageIndex)
            Assert.Equal(3, raised)

            ' OnKeyDown on the tool strip host is protected, so reflection calls it to simulate
            ' Enter.
            Dim onKeyDown = GetType(ToolStripControlHost).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            page.Text = "9"
            ' Page 9 is beyond PageCount 3, so Enter shows the invalid-page message and does not
            ' move. raised only reaches 4 when the valid page 1 is entered.
            Dim texts = Answer(Sub() onKeyDown.Invoke(page, {New KeyEventArgs(Keys.Enter)}), Click("Button1"))
            Assert.Equal({"无效的页码！！"}, texts)
            page.Text = "1"
            onKeyDown.Invoke(page, {New KeyEventArgs(Keys.Enter)})
            Assert.Equal(1, pager.PageIndex)
            Assert.Equal(4, raised)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectionConfigControlWritesReadsAndBuildsTheDataOption()
        Dim fn As String = IO.Path.Combine(ScratchFolder(), "c.xmcfg")
        Dim apc As New AppConfig(fn)
        ' Write copies the control values into apc and Save stores them. The second control then
        ' reads a new AppConfig from the same file, proving the values survive the round trip.
        Using ccc As New ConnectionConfigControl With {.apc = apc, .LineHeight = 6}
            ' SelectedIndex is set from the enum value, which relies on the combo's item order
            ' matching DatabaseTypes.
            CType(ccc.Controls("CB_DatabaseType"), System.Windows.Forms.ComboBox).SelectedIndex = SuperOption.DatabaseTypes.DSN
            ccc.Controls("TB_ServerAddress").Text = DsnName
            ccc.Controls("TB_UserName").Text = "renvorix"
            ccc.Controls("TB_PassWord").Text = "pw"
            ccc.Controls("TB_DatabaseName").Text = "renvorix"
            ccc.Write()
            apc.Save()
        End Using
        Using fresh As New ConnectionConfigControl With {.apc = New AppConfig(fn)}
            fresh.Read()
            Assert.Equal("DSN", fresh.Controls("CB_DatabaseType").Text)
            Assert.Equal("pw", fresh.Controls("TB_PassWord").Text)
            Dim dp As SuperOption = fresh.GetDataOption()
            Assert.Equal(SuperOption.DatabaseTypes.DSN, dp.DatabaseType)
            Assert.Equal(DsnName, dp.ConnectionParameter.ServerAddress)
            Assert.Equal("renvorix", dp.ConnectionParameter.UserName)
            Assert.Equal("pw", dp.ConnectionParameter.PassWord)
            Assert.Equal("renvorix", dp.ConnectionParameter.DatabaseName)
            ' GetDataOption does not pick up this unsaved edit of the text box; it still returns
            ' the address that was read from the file.
            fresh.Controls("TB_ServerAddress").Text = "changed"
            Assert.Equal(DsnName, fresh.GetDataOption().ConnectionParameter.ServerAddress)
        End Using
    End Sub
End Class
