Imports System.Data.SqlClient
Namespace Oper
''' <summary>
''' SelectProductStockByAll.vb
''' </summary>
Public Class SelectProductStockByAll
    ''' <summary>
    ''' SelectProductStockByAll
    ''' </summary>
    ''' <param name="TableName">(字符窜类型)</param>
    ''' <param name="WhereString">(字符窜类型)</param>
    ''' <param name="ProductID">(字符窜类型)</param>
    ''' <param name="SumFields">(字符窜类型)</param>
    ''' <param name="KeyName">(字符窜类型)</param>
    ''' <param name="PageIndexStr">(字符窜类型)</param>
    ''' <param name="PageSizeStr">(字符窜类型)</param>
    ''' <returns>ReturnResult</returns>
    Public Shared Function Exec(ByVal TableName As String, ByVal WhereString As String, ByVal ProductID As String, ByVal SumFields As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As renvorix.ReturnResult
        ' TableName and SumFields get only the same quote doubling as the other arguments, and
        ' each is passed to the procedure as a quoted text literal.
        If TableName.GetType.Name = "String" Then TableName = Replace(TableName, "'", "''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        If ProductID.GetType.Name = "String" Then ProductID = Replace(ProductID, "'", "''")
        If SumFields.GetType.Name = "String" Then SumFields = Replace(SumFields, "'", "''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
        ' The paging values are not parsed as numbers, so page 1 of 50 is passed as the literals
        ' '1' and '50'.
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        ' Unlike the three product lookups above, this call goes through GetDataOption instead of
        ' MainDataoption. There are seven quoted arguments in this order: table, where text,
        ' product ID, sum fields, key, page index, page size. For example, a product ID of 12 with
        ' page 1 of 50 appears as ...,'12',...,'1','50'.
        Return My.MyDB.GetDataOption.ExecuteSQL("Oper_SelectProductStockByAll '" & TableName & "','" & WhereString & "','" & ProductID & "','" & SumFields & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function

    ''' <summary>
    ''' SelectProductStockByAll
    ''' </summary>
    ''' <param name="TableName">(字符窜类型)</param>
    ''' <param name="WhereString">(字符窜类型)</param>
    ''' <param name="ProductID">(字符窜类型)</param>
    ''' <param name="SumFields">(字符窜类型)</param>
    ''' <param name="KeyName">(字符窜类型)</param>
    ''' <param name="PageIndexStr">(字符窜类型)</param>
    ''' <param name="PageSizeStr">(字符窜类型)</param>
    ''' <returns>String</returns>
    Public Shared Function GetExecString(ByVal TableName As String, ByVal WhereString As String, ByVal ProductID As String, ByVal SumFields As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
        ' Uses the same seven escapes as Exec, in the same order. Any Nothing argument throws
        ' before the text is built.
        If TableName.GetType.Name = "String" Then TableName = Replace(TableName, "'", "''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        If ProductID.GetType.Name = "String" Then ProductID = Replace(ProductID, "'", "''")
        If SumFields.GetType.Name = "String" Then SumFields = Replace(SumFields, "'", "''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        ' Returns the text Exec would send, unrun, so the two argument lists must stay identical.
        Return "Oper_SelectProductStockByAll '" & TableName & "','" & WhereString & "','" & ProductID & "','" & SumFields & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function

    ''' <summary>
    ''' SelectProductStockByAll
    ''' </summary>
    ''' <returns>String</returns>
    Public Overloads Shared Function ToString() As String
        ' Returns the bare procedure name with no arguments.
        Return "Oper_SelectProductStockByAll"
    End Function
End Class
End Namespace
