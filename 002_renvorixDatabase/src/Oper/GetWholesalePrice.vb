Namespace Oper
Public Class GetWholesalePrice
	''' <summary>
	''' The four Long IDs are joined unquoted in the order ProductID, SubCompanyID, StoreRoomID,
	''' ClientID, so 1, 2, 3 and 4 give Oper_GetWholesalePrice 1,2,3,4. A negative ID keeps its
	''' minus sign, as in -1.
	''' </summary>
	Public Overloads Shared Function Exec(ByVal ProductID As Long, ByVal SubCompanyID As Long, ByVal StoreRoomID As Long, ByVal ClientID As Long) As ReturnResult
		Return My.MyDB.GetDataOption().ExecuteSQL("Oper_GetWholesalePrice " & ProductID & "," & SubCompanyID & "," & StoreRoomID & "," & ClientID & "")
	End Function
	''' <summary>
	''' Returns that text instead of running it.
	''' </summary>
	Public Overloads Shared Function GetExecString(ByVal ProductID As Long, ByVal SubCompanyID As Long, ByVal StoreRoomID As Long, ByVal ClientID As Long) As String
Return "Oper_GetWholesalePrice " & ProductID & "," & SubCompanyID & "," & StoreRoomID & "," & ClientID & ""
	End Function

	Public Shared Shadows Function ToString() As String
		Return "Oper_GetWholesalePrice"
	End Function
End Class
End Namespace
