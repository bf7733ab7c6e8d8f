Namespace Oper
Public Class GetRetailPriceByMember
	''' <summary>
	''' SalesPromotionID comes first and ProductID second in the call text, so 8 and 9 give
	''' Oper_GetRetailPriceByMember 8,9.
	''' </summary>
	Public Overloads Shared Function Exec(ByVal SalesPromotionID As Long, ByVal ProductID As Long) As ReturnResult
		Return My.MyDB.GetDataOption().ExecuteSQL("Oper_GetRetailPriceByMember " & SalesPromotionID & "," & ProductID & "")
	End Function
	''' <summary>
	''' Same text as Exec, built without touching the database. Keep its argument order matched with
	''' Exec.
	''' </summary>
	Public Overloads Shared Function GetExecString(ByVal SalesPromotionID As Long, ByVal ProductID As Long) As String
Return "Oper_GetRetailPriceByMember " & SalesPromotionID & "," & ProductID & ""
	End Function

	Public Shared Shadows Function ToString() As String
		Return "Oper_GetRetailPriceByMember"
	End Function
End Class
End Namespace
