Imports System.Data.sqlclient
Namespace Sta
    ''' <summary>
    ''' Exec and GetExecString share one argument layout for the supplier grouping procedure, so
    ''' edits must match in both.
    ''' </summary>
    Public Class InSaleAdjustStockReturnsGroupBySupplier
        ''' <summary>
        ''' Passes the built command to ExecuteSQL and returns its ReturnResult unchanged.
        ''' </summary>
        Public Shared Function Exec(ByVal SI As Integer, ByVal WhereString As String, ByVal TempTableName As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As ReturnResult
            ' Doubling single quotes keeps a value such as x'y inside its literal as 'x''y'. A
            ' Nothing argument throws NullReferenceException on GetType.
            If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
            If TempTableName.GetType.Name = "String" Then TempTableName = Replace(TempTableName, "'", "''")
            If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
            If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
            If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
            ' Only SI is unquoted, so the command reads ...GroupBySupplier
            ' SI,'where','temp','key','index','size'.
            Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_InSaleAdjustStockReturnsGroupBySupplier " & SI & ",'" & WhereString & "','" & TempTableName & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
        End Function
        ''' <summary>
        ''' Builds the identical string without executing it, applying the same quote doubling.
        ''' </summary>
        Public Shared Function GetExecString(ByVal SI As Integer, ByVal WhereString As String, ByVal TempTableName As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
            If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
            If TempTableName.GetType.Name = "String" Then TempTableName = Replace(TempTableName, "'", "''")
            If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
            If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
            If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
            GetExecString = "Sta_InSaleAdjustStockReturnsGroupBySupplier " & SI & ",'" & WhereString & "','" & TempTableName & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
        End Function
        ''' <summary>
        ''' Returns the bare procedure name.
        ''' </summary>
        Overloads Shared Function ToString() As String
            ToString = "Sta_InSaleAdjustStockReturnsGroupBySupplier"
        End Function
    End Class
End Namespace
