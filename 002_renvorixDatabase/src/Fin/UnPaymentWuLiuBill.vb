Namespace Fin
''' <summary>
''' Builds the Fin_UnPaymentWuLiuBill call from four string arguments: a filter, a key name, and a
''' page index and page size given as text. Each is escaped by doubling quotes and sent as a quoted
''' literal, so the procedure receives even the paging values as strings. Exec runs the command and
''' GetExecString returns it.
''' </summary>
Public Class UnPaymentWuLiuBill

    '所有参数可以直接输入 ($signed$)
    Public Shared Function Exec(ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As ReturnResult
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        ' The order is filter, key, index, size, so an empty filter with ID, 1 and 20 produces
        ' Fin_UnPaymentWuLiuBill '','ID','1','20'. Whatever text the paging strings hold reaches
        ' the procedure as is.
        Return My.MyDB.GetDataOption.ExecuteSQL("Fin_UnPaymentWuLiuBill '" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function

    '所有参数可以直接输入 ($signed$)
    Public Shared Function GetExecString(ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        Return "Fin_UnPaymentWuLiuBill '" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function

    Public Shared Shadows Function ToString() As String
        Return "Fin_UnPaymentWuLiuBill"
    End Function

End Class
End Namespace
