Imports System.Text

Imports System.Security
Imports System.CodeDom.Compiler
Imports System.Runtime.Serialization.Formatters.Binary

Imports System.Xml.Serialization


Imports System.Web.Services
Imports System.Web.Services.Protocols

Imports System.Data.SqlClient
Imports System.Data.Odbc

Imports System.ComponentModel


Namespace DataOption
''' <summary>
''' Wraps one data source, chosen by DatabaseType, behind a single set of query and update calls.
''' SQL Server and ODBC DSN run locally through ADO.NET adapters. WebService forwards each call,
''' with a key from MakeUserKey, to a CoreService proxy. Connections are built lazily from
''' ConnectionParameter and cached until a parameter change clears them. The adapter or proxy in use
''' is kept in shared fields so CancelExecuteSQL can stop it. The execute and update calls report
''' their outcome as the text "Success" or an error text, and the read helpers show errors through
''' My.MyDB.MsgBoxErr.
''' </summary>
Public Class SuperOption
    ''' <summary>
    ''' Selects which branch each Select Case in the class takes; SqlServer (0) is the default held
    ''' in t_DatabaseType.
    ''' </summary>
    Enum DatabaseTypes
        SqlServer = 0
        WebService
        DSN
    End Enum
    Private t_DatabaseType As DatabaseTypes = DatabaseTypes.SqlServer
    Public Property DatabaseType() As DatabaseTypes
        Get
            Return t_DatabaseType
        End Get
        Set(ByVal value As DatabaseTypes)
            t_DatabaseType = value
        End Set
    End Property

    Private t_ConnectionParameter As ConnectionParameters
    ''' <summary>
    ''' The parameters object is created on first access, and the change handler is attached at that
    ''' moment. So the handler is wired up whichever path touches the parameters first, and this
    ''' property never returns Nothing.
    ''' </summary>
    Public ReadOnly Property ConnectionParameter As ConnectionParameters
        Get
            If t_ConnectionParameter Is Nothing Then
                t_ConnectionParameter = New ConnectionParameters()
                AddHandler t_ConnectionParameter.ConnectionParameterChanged, AddressOf ConnectionParameterChanged
            End If
            Return t_ConnectionParameter
        End Get
    End Property

    ''' <summary>
    ''' Dropping both cached connections forces GetSqlConnection and GetOdbcConnection to rebuild
    ''' their connection strings from the new parameter values on next use.
    ''' </summary>
    Private Sub ConnectionParameterChanged()
        t_SqlConnection = Nothing
        t_OdbcConnection = Nothing
    End Sub

    ''' <summary>
    ''' 30 seconds matches the ADO.NET default command timeout, which is why
    ''' SetDataAdapterCommandTimeout only touches commands when this value differs; the value is
    ''' also passed to the web service calls.
    ''' </summary>
    Private t_CommandTimeout As Int16 = 30
    Public Property CommandTimeout() As Int16
        Get
            Return t_CommandTimeout
        End Get
        Set(ByVal value As Int16)
            t_CommandTimeout = value
        End Set
    End Property


    ''' <summary>
    ''' The adapter and web service proxy currently in use, held as fields rather than locals so
    ''' CancelExecuteSQL can reach an operation that is still running.
    ''' </summary>
    Private DA As System.Data.Common.DbDataAdapter
    Private ws As renvorix.WebServices.CoreService

    ''' <summary>
    ''' Can be called while ExecuteSQL is blocked, for example from another thread. It acts on
    ''' whichever field matches the current DatabaseType and does nothing if no operation is stored.
    ''' Only the adapter's SelectCommand is cancelled.
    ''' </summary>
    Public Sub CancelExecuteSQL()
        Select Case DatabaseType
            Case DatabaseTypes.WebService
                If ws Is Nothing Then Return
                ws.Abort()
            Case Else
                If DA Is Nothing Then Return
                If DA.SelectCommand Is Nothing Then Return
                DA.SelectCommand.Cancel()
        End Select
    End Sub

#Region "处理key"
    ''' <summary>
    ''' Uses the NetKey from the connection parameters.
    ''' </summary>
    Public Function MakeUserKey() As String
        Return MakeUserKey(ConnectionParameter.NetKey)
    End Function
    ''' <summary>
    ''' Builds a key string from the digits of key and a value from My.MyDB.GetTimeID. Each digit is
    ''' multiplied by that value and the digits of each product are summed. Each sum is then
    ''' followed by one letter taken from the value. A key of 0 yields an empty string.
    ''' </summary>
    Public Function MakeUserKey(ByVal key As Int64) As String
        If key = 0 Then Return ""
        Dim mner As Int64 = My.MyDB.GetTimeID
        Dim skey As String = key
        Dim t(skey.Length - 1) As String
        For i As Integer = 0 To skey.Length - 1
            ' Each entry is the text of digit times mner, so a product of 4071 is stored as
            ' "4071"; the String array relies on implicit numeric-to-string conversion.
            t(i) = CInt(skey.Substring(i, 1)) * mner
        Next
        Dim t1(t.Length - 1) As Int64
        ' Sums the decimal digits of each product, so "4071" gives 4+0+7+1 = 12 in t1(i).
        For i As Integer = 0 To t.Length - 1
            Dim t2 As Integer
            For j As Integer = 0 To t(i).Length - 1
                t2 = t(i).Substring(j, 1)
                t1(i) += t2
            Next
        Next
        ' Keeps the digits of mner from position 8 on. The picks below read up to index 8 of str,
        ' so mner must have at least 17 digits or Substring throws.
        Dim str As String = CStr(mner).Substring(8)
        'ABCDEFGHIJ
        Dim yydm() As String = New String() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J"}
        ' Nine letters, each the digit of str at indexes 8,0,7,1,6,2,5,3,4 in that order, mapped
        ' through yydm so that digit 0 becomes A and 9 becomes J.
        Dim CharList() As String = New String() {yydm(CInt(str.Substring(8, 1))), yydm(CInt(str.Substring(0, 1))), yydm(CInt(str.Substring(7, 1))), yydm(CInt(str.Substring(1, 1))), yydm(CInt(str.Substring(6, 1))), yydm(CInt(str.Substring(2, 1))), yydm(CInt(str.Substring(5, 1))), yydm(CInt(str.Substring(3, 1))), yydm(CInt(str.Substring(4, 1)))}
        Dim mNetKey As String = ""
        Dim cl As Integer = 0
        ' Appends each digit sum followed by the next letter, cycling cl through 0..8. With a
        ' 3-digit key the result so far is sum0 CharList(0) sum1 CharList(1) sum2 CharList(2), and
        ' cl ends at 3.
        For i As Integer = 0 To t1.Length - 1
            mNetKey += CStr(t1(i)) + CharList(cl)
            If cl < 8 Then
                cl += 1
            Else
                cl = 0
            End If
        Next
        ' Keys shorter than 9 digits are padded with the remaining letters from cl through 8. In
        ' the 3-digit case CharList(3) to CharList(8) follow, so all nine letters appear once.
        If t1.Length < 9 Then
            For i As Integer = cl To 8
                mNetKey += CharList(i)
            Next
        End If
        Return mNetKey
    End Function
#End Region

    ''' <summary>
    ''' Cached ODBC connection, cleared by ConnectionParameterChanged.
    ''' </summary>
    Private t_OdbcConnection As OdbcConnection
    Public Function GetOdbcConnection() As OdbcConnection
        If t_OdbcConnection Is Nothing Then
            Dim ConnectionText As String
            ' A colon in ServerAddress is taken as a file DSN path, otherwise as a DSN name. The
            ' {AppPath:} placeholder itself contains a colon, so {AppPath:}\x.dsn takes the file
            ' branch and gets the application startup folder substituted.
            If Not ConnectionParameter.ServerAddress.IndexOf(":") = -1 Then
                ConnectionText = "filedsn=" + Replace(ConnectionParameter.ServerAddress, "{AppPath:}", Application.StartupPath)
            Else
                ConnectionText = "dsn=" + ConnectionParameter.ServerAddress
            End If
            ' Credentials and database are appended only when non-empty, so the DSN's own settings
            ' apply otherwise.
            If Not ConnectionParameter.UserName = "" Then ConnectionText &= ";Uid=" & ConnectionParameter.UserName
            If Not ConnectionParameter.PassWord = "" Then ConnectionText &= ";Pwd=" & ConnectionParameter.PassWord
            If Not ConnectionParameter.DatabaseName = "" Then ConnectionText &= ";Database=" & ConnectionParameter.DatabaseName
            t_OdbcConnection = New OdbcConnection(ConnectionText)
        End If

        Return t_OdbcConnection
    End Function

    ''' <summary>
    ''' Cached SQL Server connection; it is also reset by UpdatebyTransaction, which takes over the
    ''' instance it uses.
    ''' </summary>
    Private t_SqlConnection As SqlConnection
    Public Function GetSqlConnection() As SqlConnection
        If t_SqlConnection Is Nothing Then
            Dim ConnectionText As String
            ' All four keys are always written, even when a value is empty, with SQL Server
            ' authentication from UserName and PassWord.
            ConnectionText = "Server=" & ConnectionParameter.ServerAddress
            ConnectionText &= ";User ID=" & ConnectionParameter.UserName
            ConnectionText &= ";Password=" & ConnectionParameter.PassWord
            ConnectionText &= ";Database=" & ConnectionParameter.DatabaseName
            t_SqlConnection = New SqlConnection(ConnectionText)
        End If
        Return t_SqlConnection
    End Function

    Public Function WebServiceURL() As String
        Dim t As String = LCase(ConnectionParameter.ServerAddress)
        Dim i As Integer = t.IndexOf("http://")
        If i = -1 Then i = t.IndexOf("https://")
        If i = -1 Then
            Return "http://" & ConnectionParameter.ServerAddress & "/WebServices/CoreService.asmx"
        Else
            Return ConnectionParameter.ServerAddress
        End If
    End Function

    ''' <summary>
    ''' Applies CommandTimeout to whichever of the four commands exist. An adapter built from select
    ''' text alone has only SelectCommand, so the others are skipped.
    ''' </summary>
    Private Sub SetDataAdapterCommandTimeout(ByVal da As System.Data.Common.DbDataAdapter)
        ' At the default of 30 nothing is changed, leaving the provider default in place.
        If Not CommandTimeout = 30 Then
            If Not da.SelectCommand Is Nothing Then da.SelectCommand.CommandTimeout = CommandTimeout
            If Not da.InsertCommand Is Nothing Then da.InsertCommand.CommandTimeout = CommandTimeout
            If Not da.UpdateCommand Is Nothing Then da.UpdateCommand.CommandTimeout = CommandTimeout
            If Not da.DeleteCommand Is Nothing Then da.DeleteCommand.CommandTimeout = CommandTimeout
        End If
    End Sub

#Region "ExecuteSQL"
    ''' <summary>
    ''' Runs SqlText on the configured source and returns the DataSet plus its first table in DT.
    ''' Failures are caught, and only the exception text is left in Message.
    ''' </summary>
    Public Function ExecuteSQL(ByVal SqlText As String) As ReturnResult
        Dim ReturnValue As New ReturnResult()
        Try
            Select Case DatabaseType
                Case DatabaseTypes.SqlServer
                    ' DA is stored in the field before Fill so CancelExecuteSQL can cancel the
                    ' running select.
                    DA = New SqlDataAdapter(SqlText, GetSqlConnection())
                    SetDataAdapterCommandTimeout(DA)
                    ReturnValue.DataSet = New DataSet
                    ' Message is set before Fill; if Fill throws, the Catch replaces it with the
                    ' exception text.
                    ReturnValue.Message = "Success"
                    DA.Fill(ReturnValue.DataSet)
                Case DatabaseTypes.WebService
                    ' The service returns the whole ReturnResult. The proxy sits in ws only for
                    ' the duration of the call, so it can be aborted.
                    ws = New renvorix.WebServices.CoreService
                    ws.Url = WebServiceURL()
                    ReturnValue = ws.ExecuteSQL(MakeUserKey, SqlText, ConnectionParameter.DatabaseName, CommandTimeout)
                    ' A non-Success reply returns at once, skipping the DT assignment below.
                    If Not ReturnValue.Message = "Success" Then
                        ws = Nothing
                        Return ReturnValue
                    End If
                    ws = Nothing
                Case DatabaseTypes.DSN
                    DA = New OdbcDataAdapter(SqlText, GetOdbcConnection())
                    SetDataAdapterCommandTimeout(DA)
                    ReturnValue.DataSet = New DataSet
                    ReturnValue.Message = "Success"
                    DA.Fill(ReturnValue.DataSet)
            End Select
            ' Clears the in-flight adapter so a later CancelExecuteSQL does nothing.
            If Not DA Is Nothing Then
                DA = Nothing
            End If
            ' DT is a shortcut to the first result set. A query returning no result sets leaves DT
            ' unset while Message stays Success.
            If ReturnValue.DataSet.Tables.Count > 0 Then
                ReturnValue.DT = ReturnValue.DataSet.Tables(0)
            End If
        Catch ex As Exception
            ReturnValue.Message = ex.Message
        End Try
        Return ReturnValue
    End Function

    Public Function ExecuteSQLbyTransaction(ByVal SqlText As String) As ReturnResult
        Dim sb As New Text.StringBuilder
        sb.AppendLine("SET XACT_ABORT ON")
        sb.AppendLine("BEGIN TRANSACTION")
        sb.AppendLine(SqlText)
        sb.AppendLine("IF @@Error != 0 ROLLBACK TRANSACTION")
        sb.AppendLine("IF @@TRANCOUNT > 0 COMMIT TRANSACTION")
        Return ExecuteSQL(sb.ToString)
    End Function
#End Region


#Region "更新操作"
    ''' <summary>
    ''' Updates all columns by passing "*" as the select list.
    ''' </summary>
    Public Function Update(ByVal SrcTable As DataTable, ByVal TableName As String) As String
        Return Update(SrcTable, TableName, "*")
    End Function

    ''' <summary>
    ''' Writes only the pending changes of SrcTable to TableName and marks them accepted on success.
    ''' The select ends in where 1=0, so no rows are read; it only supplies the schema from which
    ''' the command builder derives the insert, update and delete commands. Columns limits which
    ''' columns those commands cover.
    ''' </summary>
    Public Function Update(ByVal SrcTable As DataTable, ByVal TableName As String, ByVal Columns As String) As String
        Try
            Dim ds As DataSet
            Dim table As DataTable
            Dim SqlcomandBuilder As SqlCommandBuilder
            Dim OdbccomandBuilder As OdbcCommandBuilder
            Dim ReturnValue As String

            ds = New DataSet
            ' GetChanges gives a separate table holding only added, modified and deleted rows, or
            ' Nothing when there are none, which counts as Success. Because it is a copy, it can
            ' be renamed and added to ds without touching SrcTable.
            table = SrcTable.GetChanges
            If table Is Nothing Then
                Return "Success"
            End If
            If table.Rows.Count > 0 Then
                table.TableName = TableName
                ds.Tables.Add(table)

                Select Case DatabaseType
                    Case DatabaseTypes.SqlServer
                        DA = New SqlDataAdapter("Select " & Columns & " From " & TableName & " where 1=0", GetSqlConnection)
                        ' The builder attaches itself to DA and supplies the modifying commands
                        ' when Update needs them; the variable is not read again.
                        SqlcomandBuilder = New SqlCommandBuilder(DA)
                        DA.Update(ds, TableName)
                    Case DatabaseTypes.WebService
                        ws = New renvorix.WebServices.CoreService
                        ws.Url = WebServiceURL()
                        ' The service receives the change set and column list and does the write
                        ' itself. A non-Success reply returns before AcceptChanges, so SrcTable
                        ' keeps its pending changes.
                        ReturnValue = ws.Update(MakeUserKey, ds, Columns, ConnectionParameter.DatabaseName, CommandTimeout)
                        If Not ReturnValue = "Success" Then
                            Return ReturnValue
                        End If
                    Case DatabaseTypes.DSN
                        DA = New OdbcDataAdapter("Select " & Columns & " From " & TableName & " where 1=0", GetOdbcConnection)
                        OdbccomandBuilder = New OdbcCommandBuilder(DA)
                        DA.Update(ds, TableName)
                End Select

                ' Runs only after the write succeeded, clearing the row states so the same changes
                ' are not sent again; any exception skips it.
                SrcTable.AcceptChanges()
            End If
            Return "Success"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Same as the two-argument form with no extra SQL.
    ''' </summary>
    Public Function UpdatebyTransaction(ByVal ds As DataSet) As String
        Return UpdatebyTransaction(ds, "")
    End Function
    ''' <summary>
    ''' Writes the changes of every table in ds, then SqlText, inside one transaction. Tables are
    ''' updated in their order in ds, with each TableName used as the database table, so parent
    ''' tables must come before tables that reference them. Only WebService and SqlServer are
    ''' handled; other types get a fixed message instead of Success.
    ''' </summary>
    Public Function UpdatebyTransaction(ByVal ds As DataSet, ByVal SqlText As String) As String
        Select Case DatabaseType
            Case DatabaseTypes.WebService
                ws = New renvorix.WebServices.CoreService
                ws.Url = WebServiceURL()
                Dim ReturnValue As String = ws.UpdatebyTransaction(MakeUserKey, ds, SqlText, ConnectionParameter.DatabaseName, CommandTimeout)
                If Not ReturnValue = "Success" Then
                    Return ReturnValue
                Else
                    Return "Success"
                End If
            Case DatabaseTypes.SqlServer
                ' The cached connection is taken over and the field is cleared, because this
                ' method closes and disposes the connection; the next GetSqlConnection call builds
                ' a fresh one.
                Dim MyConnection As SqlConnection = GetSqlConnection()
                t_SqlConnection = Nothing
                ' Commands are generated before the connection is opened, from the schema of the
                ' where 1=0 select. Any failure here returns before a transaction exists.
                Dim MyAdapter(ds.Tables.Count - 1) As SqlDataAdapter
                Try
                    For i As Int32 = 0 To ds.Tables.Count - 1
                        MyAdapter(i) = New SqlDataAdapter("Select * From " & ds.Tables(i).TableName & " where 1=0", MyConnection)
                        Dim mycomandBuilder As New SqlCommandBuilder(MyAdapter(i))
                        MyAdapter(i).DeleteCommand = mycomandBuilder.GetDeleteCommand()
                        MyAdapter(i).InsertCommand = mycomandBuilder.GetInsertCommand()
                        MyAdapter(i).UpdateCommand = mycomandBuilder.GetUpdateCommand()
                    Next

                Catch ex As Exception
                    Return ex.Message
                End Try

                MyConnection.Open()

                Dim MyTransaction As SqlTransaction
                MyTransaction = MyConnection.BeginTransaction()

                Try
                    ' Each generated command must carry the transaction, since SqlClient refuses
                    ' to run a command on a connection with a pending local transaction unless the
                    ' command is enlisted in it.
                    For i As Int32 = 0 To ds.Tables.Count - 1

                        MyAdapter(i).InsertCommand.Transaction = MyTransaction
                        MyAdapter(i).DeleteCommand.Transaction = MyTransaction
                        MyAdapter(i).UpdateCommand.Transaction = MyTransaction

                        MyAdapter(i).Update(ds, ds.Tables(i).TableName)
                    Next
                    ' The extra SQL runs after all table updates, in the same transaction, so it
                    ' sees their rows.
                    If Not SqlText = "" Then
                        Dim MyCommand As New SqlCommand
                        MyCommand.Connection = MyConnection
                        MyCommand.CommandType = CommandType.Text
                        MyCommand.Transaction = MyTransaction
                        MyCommand.CommandText = SqlText
                        MyCommand.ExecuteNonQuery()
                    End If

                    ' Commits, then releases the connection this method took over.
                    MyTransaction.Commit()
                    MyTransaction.Dispose()
                    MyConnection.Close()
                    MyConnection.Dispose()
                    Return "Success"
                Catch ex As Exception
                    MyTransaction.Rollback()
                    MyTransaction.Dispose()
                    MyConnection.Close()
                    MyConnection.Dispose()
                    Return ex.Message
                End Try
            Case Else
                Return "该数据库类型不支持事务模式！！"
        End Select
    End Function

    Public Function UpdatebyScript(ByVal ds As DataSet) As String
        Return UpdatebyScript(ds, "")
    End Function
    ''' <summary>
    ''' Generates INSERT, UPDATE and DELETE statements for every changed row instead of using
    ''' adapters. It appends SqlText and runs everything through ExecuteSQLbyTransaction as one
    ''' batch, then accepts all changes in ds. Only WebService and SqlServer are handled.
    ''' </summary>
    Public Function UpdatebyScript(ByVal ds As DataSet, ByVal SqlText As String) As String
        Select Case DatabaseType
            Case DatabaseTypes.WebService
                ws = New renvorix.WebServices.CoreService
                ws.Url = WebServiceURL()
                Dim ReturnValue As String = ws.UpdatebyScript(MakeUserKey, ds, SqlText, ConnectionParameter.DatabaseName, CommandTimeout)
                If Not ReturnValue = "Success" Then
                    Return ReturnValue
                Else
                    Return "Success"
                End If
            Case DatabaseTypes.SqlServer
                Dim ScriptText As New StringBuilder
                Dim rr As ReturnResult
                Dim st As ReturnResult
                Dim table As DataTable
                For t As Integer = 0 To ds.Tables.Count - 1
                    table = ds.Tables(t).GetChanges
                    If Not table Is Nothing Then
                        ' Fetches the target table's columns and types without rows. This
                        ' DataTable, not the source table, decides which columns the generated
                        ' statements contain.
                        st = ExecuteSQL("select * from " & ds.Tables(t).TableName & " where 1=0")
                        If Not st.Message = "Success" Then Return st.Message
                        For i As Integer = 0 To table.Rows.Count - 1
                            Select Case table.Rows(i).RowState
                                Case DataRowState.Added
                                    rr = GetRowInsertSQL(table.Rows(i), st.DT, ds.Tables(t).TableName)
                                    If Not rr.Message = "Success" Then Return rr.Message
                                    ScriptText.AddLine(rr.obj)
                                ' Deleted rows hold only their Original version, so the key values
                                ' are read from it. Rows are identified by id, plus BillID when
                                ' the source table has that column.
                                Case DataRowState.Deleted
                                    If Not table.Columns.IndexOf("BillID") = -1 Then
                                        ScriptText.AddLine("delete from " & ds.Tables(t).TableName & " where BillID=" & table.Rows(i)("BillID", DataRowVersion.Original) & " and id=" & table.Rows(i)("id", DataRowVersion.Original))
                                    Else
                                        ScriptText.AddLine("delete from " & ds.Tables(t).TableName & " where id=" & table.Rows(i)("id", DataRowVersion.Original))
                                    End If
                                Case DataRowState.Modified
                                    rr = GetRowUpdateSQL(table.Rows(i), st.DT, ds.Tables(t).TableName)
                                    If Not rr.Message = "Success" Then Return rr.Message
                                    ScriptText.AddLine(rr.obj)
                            End Select
                        Next
                    End If
                Next
                ' There is nothing to run when no row produced a statement and no extra SQL was
                ' given.
                If ScriptText.Count = 0 And SqlText = "" Then
                    Return "Success"
                Else
                    ' ExecuteSQL reports its own exceptions through Message, so a failure comes
                    ' back here as text and ds keeps its pending changes.
                    Dim p As ReturnResult = ExecuteSQLbyTransaction(ScriptText.ToString + vbCrLf + SqlText)
                    If Not p.Message = "Success" Then Return p.Message
                    ' Changes are accepted only after the whole batch succeeded.
                    ds.AcceptChanges()
                    Return "Success"
                End If
            Case Else
                Return "该数据库类型不支持该模式！！"
        End Select
    End Function

    ''' <summary>
    ''' Builds one INSERT for row that lists every column of DestDataTable, reading each value from
    ''' row by column name. A destination column missing from row throws, and its text is returned
    ''' in Message. For id Int32 = 5 and Name String = O'Neil it yields INSERT INTO [dbo].[T]
    ''' (id,Name) values(5,'O''Neil').
    ''' </summary>
    Private Function GetRowInsertSQL(ByVal row As DataRow, ByVal DestDataTable As DataTable, ByVal TableName As String) As ReturnResult
        Dim ReturnResults As New ReturnResult
        Try
            Dim v1 As String = ""
            Dim v2 As String = ""
            For i As Integer = 0 To DestDataTable.Columns.Count - 1
                v1 &= DestDataTable.Columns(i).ColumnName
                Select Case DestDataTable.Columns(i).DataType.FullName
                    ' Numbers use the invariant culture, so the decimal separator is always a dot;
                    ' DBNull becomes null.
                    Case "System.Int64", "System.Int32", "System.Int16", "System.Byte", "System.Decimal", "System.Double", "System.Single"
                        If row(DestDataTable.Columns(i).ColumnName) Is System.DBNull.Value Then
                            v2 &= "null"
                        Else
                            v2 &= Convert.ToString(row(DestDataTable.Columns(i).ColumnName), Globalization.CultureInfo.InvariantCulture)
                        End If
                    ' Quotes are doubled inside the literal. DBNull is not checked here, and its
                    ' ToString is empty, so it is written as ''.
                    Case "System.String", "System.Guid"
                        v2 &= "'" & row(DestDataTable.Columns(i).ColumnName).ToString().Replace("'", "''") & "'"
                    ' Written as an eight-digit year-month-day, a space, and the time to
                    ' milliseconds, in the invariant culture, so the text does not depend on the
                    ' client's culture.
                    Case "System.DateTime"
                        If row(DestDataTable.Columns(i).ColumnName) Is System.DBNull.Value Then
                            v2 &= "null"
                        Else
                            v2 &= "'" & CDate(row(DestDataTable.Columns(i).ColumnName)).ToString("yyyyMMdd HH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture) & "'"
                        End If
                    Case "System.Boolean"
                        If row(DestDataTable.Columns(i).ColumnName) = True Then
                            v2 &= "1"
                        Else
                            v2 &= "0"
                        End If
                End Select
                ' Separators go after every column except the last, so both lists stay aligned.
                If Not i = DestDataTable.Columns.Count - 1 Then
                    v1 &= ","
                    v2 &= ","
                End If
            Next
            ReturnResults.Message = "Success"
            ReturnResults.obj = "INSERT INTO [dbo].[" & TableName & "] (" & v1 & ") values(" & v2 & ")"
            Return ReturnResults
        Catch ex As Exception
            ReturnResults.Message = ex.Message
            Return ReturnResults
        End Try
    End Function

    ''' <summary>
    ''' Builds an UPDATE that sets only the columns whose current value differs from the Original
    ''' version. It is keyed by the original id and, when DestDataTable has it, BillID. Message is
    ''' Success with an empty obj when no column changed.
    ''' </summary>
    Private Function GetRowUpdateSQL(ByVal row As DataRow, ByVal DestDataTable As DataTable, ByVal TableName As String) As ReturnResult
        Dim ReturnResults As New ReturnResult
        Try
            Dim v1 As String = ""
            For i As Integer = 0 To DestDataTable.Columns.Count - 1
                ' Both sides are concatenated with an empty string, so the comparison is textual
                ' and DBNull compares equal to an empty string; such a change is not written.
                If row(DestDataTable.Columns(i).ColumnName) & "" <> row(DestDataTable.Columns(i).ColumnName, DataRowVersion.Original) & "" Then
                    v1 &= DestDataTable.Columns(i).ColumnName
                    Select Case DestDataTable.Columns(i).DataType.FullName
                        Case "System.Int64", "System.Int32", "System.Int16", "System.Byte", "System.Decimal", "System.Double", "System.Single"
                            If row(DestDataTable.Columns(i).ColumnName) Is System.DBNull.Value Then
                                v1 &= "=null"
                            Else
                                v1 &= "=" & Convert.ToString(row(DestDataTable.Columns(i).ColumnName), Globalization.CultureInfo.InvariantCulture)
                            End If
                        Case "System.String", "System.Guid"
                            v1 &= "=" & "'" & row(DestDataTable.Columns(i).ColumnName).ToString().Replace("'", "''") & "'"
                        Case "System.DateTime"
                            If row(DestDataTable.Columns(i).ColumnName) Is System.DBNull.Value Then
                                v1 &= "=null"
                            Else
                                v1 &= "=" & "'" & CDate(row(DestDataTable.Columns(i).ColumnName)).ToString("yyyyMMdd HH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture) & "'"
                            End If
                        Case "System.Boolean"
                            If row(DestDataTable.Columns(i).ColumnName) = True Then
                                v1 &= "=1"
                            Else
                                v1 &= "=0"
                            End If
                    End Select
                    If Not i = DestDataTable.Columns.Count - 1 Then v1 &= ","
                End If
            Next
            ' A trailing comma remains when the last column is unchanged. With columns id, Name,
            ' Qty and only Name changed, v1 is Name='x', and is trimmed to Name='x'.
            If v1.EndsWith(",") Then v1 = v1.Substring(0, v1.Length - 1)

            ReturnResults.Message = "Success"
            If Not v1 = "" Then
                If Not DestDataTable.Columns.IndexOf("BillID") = -1 Then
                    ReturnResults.obj = "UPDATE [dbo].[" & TableName & "] set " & v1 & " where BillID=" & row("BillID", DataRowVersion.Original) & " and id=" & row("id", DataRowVersion.Original)
                Else
                    ReturnResults.obj = "UPDATE [dbo].[" & TableName & "] set " & v1 & " where id=" & row("id", DataRowVersion.Original)
                End If
            Else
                ReturnResults.obj = ""
            End If
            Return ReturnResults
        Catch ex As Exception
            ReturnResults.Message = ex.Message
            Return ReturnResults
        End Try
    End Function

#End Region

    ''' <summary>
    ''' value is inserted verbatim as the SET clause, so value Qty=3 with id 7 gives update T set
    ''' Qty=3 where id=7. Errors are shown rather than returned.
    ''' </summary>
    Public Sub UpdateValue(ByVal TableName As String, ByVal value As String, ByVal id As Int64)
        Dim r As ReturnResult = ExecuteSQL("update " & TableName & " set " & value & " where id=" & id)
        If Not r.Message = "Success" Then
            My.MyDB.MsgBoxErr(r.Message)
        End If
    End Sub

    ''' <summary>
    ''' Returns the first result set, or Nothing after showing the error. A successful query with no
    ''' result set makes Tables(0) throw to the caller.
    ''' </summary>
    Public Function GetData(ByVal SqlText As String) As DataTable
        Dim r As ReturnResult = ExecuteSQL(SqlText)
        If Not r.Message = "Success" Then
            My.MyDB.MsgBoxErr(r.Message)
            Return Nothing
        Else
            Return r.DataSet.Tables(0)
        End If
    End Function

    Public Function GetTableData(ByVal DataTableName As String) As ReturnResult
        Return ExecuteSQL("select * from " & DataTableName)
    End Function

    ''' <summary>
    ''' Returns the named column of the first row. The result is Nothing both when there are no rows
    ''' and after an error has been shown, so callers cannot tell the two apart by the result.
    ''' </summary>
    Public Function GetFieldsValue(ByVal SqlText As String, ByVal ColumnName As String) As Object
        Try
            Dim r As ReturnResult = ExecuteSQL(SqlText)
            If Not r.Message = "Success" Then Throw New Exception(r.Message)
            If r.DataSet.Tables(0).Rows.Count > 0 Then
                Return r.DataSet.Tables(0).Rows(0).Item(ColumnName)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            My.MyDB.MsgBoxErr(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same as the column-name form, but selects the column by position.
    ''' </summary>
    Public Function GetFieldsValue(ByVal SqlText As String, ByVal ColumnIndex As Integer) As Object
        Try
            Dim r As ReturnResult = ExecuteSQL(SqlText)
            If Not r.Message = "Success" Then Throw New Exception(r.Message)
            If r.DataSet.Tables(0).Rows.Count > 0 Then
                Return r.DataSet.Tables(0).Rows(0).Item(ColumnIndex)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            My.MyDB.MsgBoxErr(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the first column of the first row.
    ''' </summary>
    Public Function GetFieldsValue(ByVal SqlText As String) As Object
        Return GetFieldsValue(SqlText, 0)
    End Function

    ''' <summary>
    ''' Always goes through the web service, whatever DatabaseType is. ws is set for the duration of
    ''' the call, but CancelExecuteSQL aborts it only while DatabaseType is WebService.
    ''' </summary>
    Public Function ExecuteMethod(ByVal SubAssemblyName As String, ByVal ClassName As String, ByVal MethodName As String, ByVal Parameter As String) As ReturnResult
        ws = New renvorix.WebServices.CoreService
        ws.Url = WebServiceURL()
        Dim r As ReturnResult = ws.ExecuteMethod(MakeUserKey, SubAssemblyName, ClassName, MethodName, Parameter)
        ws = Nothing
        Return r
    End Function

    ''' <summary>
    ''' Like ExecuteMethod, but the parameters travel as a DataTable.
    ''' </summary>
    Public Function LoadMethod(ByVal SubAssemblyName As String, ByVal ClassName As String, ByVal MethodName As String, ByVal Parameter As DataTable) As ReturnResult
        ws = New renvorix.WebServices.CoreService
        ws.Url = WebServiceURL()
        Dim r As ReturnResult = ws.LoadMethod(MakeUserKey, SubAssemblyName, ClassName, MethodName, Parameter)
        ws = Nothing
        Return r
    End Function

    ''' <summary>
    ''' Creates a separate SuperOption with the same type and connection values, so the copy opens
    ''' its own connections. CommandTimeout is not copied and stays at 30 on the copy.
    ''' </summary>
    Public Function ToDataOption() As SuperOption
        Dim Core As New SuperOption
        Core.DatabaseType = DatabaseType
        Core.ConnectionParameter.DatabaseName = ConnectionParameter.DatabaseName
        Core.ConnectionParameter.PassWord = ConnectionParameter.PassWord
        Core.ConnectionParameter.ServerAddress = ConnectionParameter.ServerAddress
        Core.ConnectionParameter.UserName = ConnectionParameter.UserName
        Core.ConnectionParameter.NetKey = ConnectionParameter.NetKey
        Return Core
    End Function
End Class
End Namespace
