Namespace Sta
    
''' <summary>
''' Wraps the Sta_SupplierOrderDetail stored procedure: Exec runs a call to it, GetExecString
''' returns the same call text without running it, and ToString gives the bare procedure name.
''' </summary>
Public Class SupplierOrderDetail
    
    
    ''' <summary>
    ''' Passes all seven values by position, so their order must match the procedure's parameter
    ''' list; the result of ExecuteSQL is returned unchanged.
    ''' </summary>
    Shared Function Exec(ByVal OrderDetailTableName As String, ByVal OrderBillTableName As String, ByVal InDetailTableName As String, ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String)  As ReturnResult
        ' Each argument has its single quotes doubled so it stays one quoted literal, e.g. O'Brien
        ' becomes O''Brien; a Nothing argument makes GetType throw before any SQL is built.
        If OrderDetailTableName.GetType.Name = "String" Then OrderDetailTableName = Replace(OrderDetailTableName, "'","''")
        If OrderBillTableName.GetType.Name = "String" Then OrderBillTableName = Replace(OrderBillTableName, "'","''")
        If InDetailTableName.GetType.Name = "String" Then InDetailTableName = Replace(InDetailTableName, "'","''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'","''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'","''")
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'","''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'","''")
        ' With ("D","B","I","x='1'","ID","1","20") the text is Sta_SupplierOrderDetail
        ' 'D','B','I','x=''1''','ID','1','20'; the page values are also sent as quoted strings.
        Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_SupplierOrderDetail '" & OrderDetailTableName & "','" & OrderBillTableName & "','" & InDetailTableName & "','" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function
    
    
    ''' <summary>
    ''' Builds exactly the text Exec sends, so any change to one must be copied into the other.
    ''' </summary>
    Shared Function GetExecString(ByVal OrderDetailTableName As String, ByVal OrderBillTableName As String, ByVal InDetailTableName As String, ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
        If OrderDetailTableName.GetType.Name = "String" Then OrderDetailTableName = Replace(OrderDetailTableName, "'","''")
        If OrderBillTableName.GetType.Name = "String" Then OrderBillTableName = Replace(OrderBillTableName, "'","''")
        If InDetailTableName.GetType.Name = "String" Then InDetailTableName = Replace(InDetailTableName, "'","''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'","''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'","''")
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'","''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'","''")
        GetExecString = "Sta_SupplierOrderDetail '" & OrderDetailTableName & "','" & OrderBillTableName & "','" & InDetailTableName & "','" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function

    ''' <summary>
    ''' Returns only the procedure name and hides Object.ToString for calls made on the type itself.
    ''' </summary>
    Public Shared Overloads Function ToString() As String
        Return "Sta_SupplierOrderDetail"
    End Function
End Class
End Namespace
