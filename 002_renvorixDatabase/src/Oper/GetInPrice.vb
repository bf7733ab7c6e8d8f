Namespace Oper
Public Class GetInPrice
	Public Overloads Shared Function Exec(ByVal ProductID As Long, ByVal SubCompanyID As Long, ByVal SupplierID As Long) As ReturnResult
		' All three IDs are Long and joined unquoted, so no escaping step is needed. For example,
		' 5, 6 and 7 give Oper_GetInPrice 5,6,7; the trailing & "" adds nothing.
		Return My.MyDB.GetDataOption().ExecuteSQL("Oper_GetInPrice " & ProductID & "," & SubCompanyID & "," & SupplierID & "")
	End Function
	Public Overloads Shared Function GetExecString(ByVal ProductID As Long, ByVal SubCompanyID As Long, ByVal SupplierID As Long) As String
' Same text as Exec, returned instead of run.
Return "Oper_GetInPrice " & ProductID & "," & SubCompanyID & "," & SupplierID & ""
	End Function

	Public Shared Shadows Function ToString() As String
		Return "Oper_GetInPrice"
	End Function
End Class
End Namespace
