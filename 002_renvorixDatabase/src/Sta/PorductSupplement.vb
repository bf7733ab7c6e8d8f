Imports System.Data.sqlclient
Namespace Sta
    ''' <summary>
    ''' Wraps the Sta_PorductSupplement procedure. Exec runs it and GetExecString returns the text,
    ''' so the two must keep the same argument order.
    ''' </summary>
    Public Class PorductSupplement
        ''' <summary>
        ''' All five arguments are strings, so unlike the grouping wrappers the command has no bare
        ''' numeric argument.
        ''' </summary>
        Public Shared Function Exec(ByVal WhereString As String, ByVal StockWhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As ReturnResult
            ' Both condition strings and the paging values get single quotes doubled. Any Nothing
            ' argument throws NullReferenceException on GetType.
            If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
            If StockWhereString.GetType.Name = "String" Then StockWhereString = Replace(StockWhereString, "'", "''")
            If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
            If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
            If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
            ' WhereString and StockWhereString are kept as separate quoted arguments in that
            ' order, e.g. ...PorductSupplement 'w','s','key','1','20'. Swapping them would hand
            ' each condition to the wrong parameter.
            Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_PorductSupplement '" & WhereString & "','" & StockWhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
        End Function
        ''' <summary>
        ''' Builds exactly what Exec sends without executing it.
        ''' </summary>
        Public Shared Function GetExecString(ByVal WhereString As String, ByVal StockWhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
            If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
            If StockWhereString.GetType.Name = "String" Then StockWhereString = Replace(StockWhereString, "'", "''")
            If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
            If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
            If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
            GetExecString = "Sta_PorductSupplement '" & WhereString & "','" & StockWhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
        End Function
        ''' <summary>
        ''' Returns the procedure name spelled as it stands.
        ''' </summary>
        Overloads Shared Function ToString() As String
            ToString = "Sta_PorductSupplement"
        End Function
    End Class
End Namespace
