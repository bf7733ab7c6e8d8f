Namespace Oper
Public Class InOrderPendingDetailByProduct
    Public Shared Function Exec(ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As ReturnResult
        If WhereString.GetType().Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        If KeyName.GetType().Name = "String" Then KeyName = Replace(KeyName, "'", "''")
        If PageIndexStr.GetType().Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If PageSizeStr.GetType().Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        Return My.MyDB.GetDataOption().ExecuteSQL("Oper_InOrderPendingDetailByProduct '" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function
    Public Shared Function GetExecString(ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
        If WhereString.GetType().Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        If KeyName.GetType().Name = "String" Then KeyName = Replace(KeyName, "'", "''")
        If PageIndexStr.GetType().Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If PageSizeStr.GetType().Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        Return "Oper_InOrderPendingDetailByProduct '" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function
    Public Shared Function ToString() As String
        Return "Oper_InOrderPendingDetailByProduct"
    End Function

End Class
End Namespace
