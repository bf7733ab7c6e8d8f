Namespace Oper
Public Class GetRetailPrice
	''' <summary>
	''' Arguments go unquoted in the order ProductID, SubCompanyID, StoreRoomID, so 1, 2 and 3 give
	''' Oper_GetRetailPrice 1,2,3. Swapping two of these same-typed IDs would still compile but send
	''' wrong values.
	''' </summary>
	Public Overloads Shared Function Exec(ByVal ProductID As Long, ByVal SubCompanyID As Long, ByVal StoreRoomID As Long) As ReturnResult
		Return My.MyDB.GetDataOption().ExecuteSQL("Oper_GetRetailPrice " & ProductID & "," & SubCompanyID & "," & StoreRoomID & "")
	End Function
	''' <summary>
	''' Returns that text without running it.
	''' </summary>
	Public Overloads Shared Function GetExecString(ByVal ProductID As Long, ByVal SubCompanyID As Long, ByVal StoreRoomID As Long) As String
Return "Oper_GetRetailPrice " & ProductID & "," & SubCompanyID & "," & StoreRoomID & ""
	End Function

	Public Shared Shadows Function ToString() As String
		Return "Oper_GetRetailPrice"
	End Function
End Class
End Namespace
