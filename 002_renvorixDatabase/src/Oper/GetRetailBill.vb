Namespace Oper
Public Class GetRetailBill
	''' <summary>
	''' BillID is a String here, so it is quote-doubled and passed as a literal. For example, ab'c
	''' gives Oper_GetRetailBill 'ab''c'.
	''' </summary>
	Public Overloads Shared Function Exec(ByVal BillID As String) As ReturnResult
		If TypeOf BillID Is String Then BillID = Replace(BillID, "'", "''")
		Return My.MyDB.GetDataOption().ExecuteSQL("Oper_GetRetailBill '" & BillID & "'")
	End Function
	''' <summary>
	''' Returns the same text Exec would run, without touching the database.
	''' </summary>
	Public Overloads Shared Function GetExecString(ByVal BillID As String) As String
		If TypeOf BillID Is String Then BillID = Replace(BillID, "'", "''")
Return "Oper_GetRetailBill '" & BillID & "'"
	End Function

	Public Shared Shadows Function ToString() As String
		Return "Oper_GetRetailBill"
	End Function
End Class
End Namespace
