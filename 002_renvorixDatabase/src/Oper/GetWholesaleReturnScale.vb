Namespace Oper
Public Class GetWholesaleReturnScale
	''' <summary>
	''' BillID is a Long here, unlike the String BillID of GetRetailBill, so it is joined without
	''' quotes. For example, 1, 2 and 3 give Oper_GetWholesaleReturnScale 1,2,3.
	''' </summary>
	Public Overloads Shared Function Exec(ByVal ProductID As Long, ByVal ClientID As Long, ByVal BillID As Long) As ReturnResult
		Return My.MyDB.GetDataOption().ExecuteSQL("Oper_GetWholesaleReturnScale " & ProductID & "," & ClientID & "," & BillID & "")
	End Function
	''' <summary>
	''' Same text as Exec, returned without being run.
	''' </summary>
	Public Overloads Shared Function GetExecString(ByVal ProductID As Long, ByVal ClientID As Long, ByVal BillID As Long) As String
Return "Oper_GetWholesaleReturnScale " & ProductID & "," & ClientID & "," & BillID & ""
	End Function

	Public Shared Shadows Function ToString() As String
		Return "Oper_GetWholesaleReturnScale"
	End Function
End Class
End Namespace
