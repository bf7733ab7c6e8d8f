Namespace Oper
Public Class Product_Merge
    ''' <summary>
    ''' Passes the source product ID, then the destination product ID, both unquoted, then
    ''' CurOperator quoted. For example, 3, 8, "op" gives Oper_Product_Merge 3,8,'op'. Swapping the
    ''' two IDs changes which product is the first positional argument.
    ''' </summary>
    Public Shared Function Exec(ByVal srcProductID As Long, ByVal destProductID As Long, ByVal CurOperator As String) As ReturnResult
        If TypeOf CurOperator Is String Then CurOperator = Replace(CurOperator, "'", "''")
        Return My.MyDB.GetDataOption().ExecuteSQL("Oper_Product_Merge " & srcProductID & "," & destProductID & ",'" & CurOperator & "'")
    End Function
    ''' <summary>
    ''' Returns the same text without executing it.
    ''' </summary>
    Public Shared Function GetExecString(ByVal srcProductID As Long, ByVal destProductID As Long, ByVal CurOperator As String) As String
        If TypeOf CurOperator Is String Then CurOperator = Replace(CurOperator, "'", "''")
        Return "Oper_Product_Merge " & srcProductID & "," & destProductID & ",'" & CurOperator & "'"
    End Function
    Public Shared Function ToString() As String
        Return "Oper_Product_Merge"
    End Function

End Class
End Namespace
