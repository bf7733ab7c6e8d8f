Namespace Oper
Public Class MakeCashbackMoney
    ''' <summary>
    ''' MemberID, MemberType, BillID and SaleMoney are written unquoted in their string form, and
    ''' only Recorder is quoted. For example, 7, 1, 300, "clerk", 12.5 gives Oper_MakeCashbackMoney
    ''' 7,1,300,'clerk',12.5.
    ''' </summary>
    Public Shared Function Exec(ByVal MemberID As Long, ByVal MemberType As Integer, ByVal BillID As Long, ByVal Recorder As String, ByVal SaleMoney As Decimal) As ReturnResult
        ' Recorder is the only text argument, so it is the only one that needs quote doubling.
        If TypeOf Recorder Is String Then Recorder = Replace(Recorder, "'", "''")
        Return My.MyDB.GetDataOption().ExecuteSQL("Oper_MakeCashbackMoney " & MemberID & "," & MemberType & "," & BillID & ",'" & Recorder & "'," & SaleMoney & "")
    End Function
    ''' <summary>
    ''' Builds the same command text without running it.
    ''' </summary>
    Public Shared Function GetExecString(ByVal MemberID As Long, ByVal MemberType As Integer, ByVal BillID As Long, ByVal Recorder As String, ByVal SaleMoney As Decimal) As String
        If TypeOf Recorder Is String Then Recorder = Replace(Recorder, "'", "''")
        Return "Oper_MakeCashbackMoney " & MemberID & "," & MemberType & "," & BillID & ",'" & Recorder & "'," & SaleMoney & ""
    End Function
    Public Shared Function ToString() As String
        Return "Oper_MakeCashbackMoney"
    End Function

End Class
End Namespace
