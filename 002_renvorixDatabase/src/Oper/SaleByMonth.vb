Namespace Oper
Public Class SaleByMonth
    Public Shared Function Exec(ByVal BeginDate As String, ByVal EndDate As String, ByVal WhereString As String) As ReturnResult
        If BeginDate.GetType().Name = "String" Then BeginDate = Replace(BeginDate, "'", "''")
        If EndDate.GetType().Name = "String" Then EndDate = Replace(EndDate, "'", "''")
        If WhereString.GetType().Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        Return My.MyDB.GetDataOption().ExecuteSQL("Oper_SaleByMonth '" & BeginDate & "','" & EndDate & "','" & WhereString & "'")
    End Function
    Public Shared Function GetExecString(ByVal BeginDate As String, ByVal EndDate As String, ByVal WhereString As String) As String
        If BeginDate.GetType().Name = "String" Then BeginDate = Replace(BeginDate, "'", "''")
        If EndDate.GetType().Name = "String" Then EndDate = Replace(EndDate, "'", "''")
        If WhereString.GetType().Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        Return "Oper_SaleByMonth '" & BeginDate & "','" & EndDate & "','" & WhereString & "'"
    End Function
    Public Shared Function ToString() As String
        Return "Oper_SaleByMonth"
    End Function

End Class
End Namespace
