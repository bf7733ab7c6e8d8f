Namespace Fin
''' <summary>
''' Follows the same shape as PayableBySum, but for Fin_ReceivableBySum: a filter string and a date
''' range, each escaped by doubling quotes and sent as a quoted literal. Exec runs the command,
''' GetExecString returns it, and ToString names the procedure.
''' </summary>
Public Class ReceivableBySum

    '所有参数可以直接输入 ($signed$)
    Public Shared Function Exec(ByVal WhereString As String, ByVal BeginDate As String, ByVal EndDate As String) As ReturnResult
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        If BeginDate.GetType.Name = "String" Then BeginDate = Replace(BeginDate, "'", "''")
        If EndDate.GetType.Name = "String" Then EndDate = Replace(EndDate, "'", "''")
        Return My.MyDB.GetDataOption.ExecuteSQL("Fin_ReceivableBySum '" & WhereString & "','" & BeginDate & "','" & EndDate & "'")
    End Function

    '所有参数可以直接输入 ($signed$)
    Public Shared Function GetExecString(ByVal WhereString As String, ByVal BeginDate As String, ByVal EndDate As String) As String
        ' Escaping is repeated here rather than shared, so GetExecString yields exactly the string
        ' Exec would send; an empty filter gives '' in its position.
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        If BeginDate.GetType.Name = "String" Then BeginDate = Replace(BeginDate, "'", "''")
        If EndDate.GetType.Name = "String" Then EndDate = Replace(EndDate, "'", "''")
        Return "Fin_ReceivableBySum '" & WhereString & "','" & BeginDate & "','" & EndDate & "'"
    End Function

    Public Shared Shadows Function ToString() As String
        Return "Fin_ReceivableBySum"
    End Function

End Class
End Namespace
