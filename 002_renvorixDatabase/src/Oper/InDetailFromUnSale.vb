Namespace Oper
Public Class InDetailFromUnSale
    Public Shared Function Exec(ByVal BeginDate As String, ByVal EndDate As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As ReturnResult
        If BeginDate.GetType().Name = "String" Then BeginDate = Replace(BeginDate, "'", "''")
        If EndDate.GetType().Name = "String" Then EndDate = Replace(EndDate, "'", "''")
        If KeyName.GetType().Name = "String" Then KeyName = Replace(KeyName, "'", "''")
        If PageIndexStr.GetType().Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If PageSizeStr.GetType().Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        Return My.MyDB.GetDataOption().ExecuteSQL("Oper_InDetailFromUnSale '" & BeginDate & "','" & EndDate & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function
    Public Shared Function GetExecString(ByVal BeginDate As String, ByVal EndDate As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
        If BeginDate.GetType().Name = "String" Then BeginDate = Replace(BeginDate, "'", "''")
        If EndDate.GetType().Name = "String" Then EndDate = Replace(EndDate, "'", "''")
        If KeyName.GetType().Name = "String" Then KeyName = Replace(KeyName, "'", "''")
        If PageIndexStr.GetType().Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If PageSizeStr.GetType().Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        Return "Oper_InDetailFromUnSale '" & BeginDate & "','" & EndDate & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function
    Public Shared Function ToString() As String
        Return "Oper_InDetailFromUnSale"
    End Function

End Class
End Namespace
