Namespace Oper
Public Class InReturnBillDetail
    ''' <summary>
    ''' Runs Oper_InReturnBillDetail with the bill ID as its single quoted string argument. For
    ''' example, 15 gives Oper_InReturnBillDetail '15', and Nothing gives ''.
    ''' </summary>
    Public Shared Function Exec(ByVal BillID As String) As ReturnResult
        If TypeOf BillID Is String Then BillID = Replace(BillID, "'", "''")
        Return My.MyDB.GetDataOption().ExecuteSQL("Oper_InReturnBillDetail '" & BillID & "'")
    End Function
    ''' <summary>
    ''' Returns that command text without executing it.
    ''' </summary>
    Public Shared Function GetExecString(ByVal BillID As String) As String
        If TypeOf BillID Is String Then BillID = Replace(BillID, "'", "''")
        Return "Oper_InReturnBillDetail '" & BillID & "'"
    End Function
    Public Shared Function ToString() As String
        Return "Oper_InReturnBillDetail"
    End Function

End Class
End Namespace
