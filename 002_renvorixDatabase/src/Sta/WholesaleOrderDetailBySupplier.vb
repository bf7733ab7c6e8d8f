Namespace Sta
    
''' <summary>
''' Wraps Sta_WholesaleOrderDetailBySupplier; it differs from the client version only in the
''' procedure it names.
''' </summary>
Public Class WholesaleOrderDetailBySupplier
    
    
    ''' <summary>
    ''' Sends where, key, page index and page size by position and returns the result of ExecuteSQL
    ''' as is.
    ''' </summary>
    Shared Function Exec(ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String)  As ReturnResult
        ' Doubling quotes turns s='a' into s=''a'', which the server reads back as s='a' inside
        ' one literal.
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'","''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'","''")
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'","''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'","''")
        ' With ("","ID","1","30") the call is Sta_WholesaleOrderDetailBySupplier '','ID','1','30'.
        Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_WholesaleOrderDetailBySupplier '" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function
    
    
    ''' <summary>
    ''' Uses the same escaping and text as Exec but returns the text instead of running it; keep
    ''' both matched.
    ''' </summary>
    Shared Function GetExecString(ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'","''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'","''")
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'","''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'","''")
        GetExecString = "Sta_WholesaleOrderDetailBySupplier '" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function

    ''' <summary>
    ''' Gives the procedure name without arguments.
    ''' </summary>
    Public Shared Overloads Function ToString() As String
        Return "Sta_WholesaleOrderDetailBySupplier"
    End Function
End Class
End Namespace
