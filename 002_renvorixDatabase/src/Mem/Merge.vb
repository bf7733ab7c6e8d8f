Namespace Mem
''' <summary>
''' 会员合并
''' </summary>
Public Class Merge
	''' <summary>
	''' Builds the same call text as GetExecString and runs it through ExecuteSQL. For example, 12,
	''' 34 and a'b give Mem_Merge 12,34,'a''b'.
	''' </summary>
	Public Overloads Shared Function Exec(ByVal srcMemberID As Long, ByVal destMemberID As Long, ByVal CurOperator As String) As ReturnResult
		' Doubling each single quote keeps the operator text inside its T-SQL literal. A Nothing
		' value fails the TypeOf test, skips the replace and is joined as empty text.
		If TypeOf CurOperator Is String Then CurOperator = Replace(CurOperator, "'", "''")
		Return My.MyDB.GetDataOption().ExecuteSQL("Mem_Merge " & srcMemberID & "," & destMemberID & ",'" & CurOperator & "'")
	End Function
	Public Overloads Shared Function GetExecString(ByVal srcMemberID As Long, ByVal destMemberID As Long, ByVal CurOperator As String) As String
		If TypeOf CurOperator Is String Then CurOperator = Replace(CurOperator, "'", "''")
Return "Mem_Merge " & srcMemberID & "," & destMemberID & ",'" & CurOperator & "'"
	End Function

	Public Shared Shadows Function ToString() As String
		Return "Mem_Merge"
	End Function
End Class
End Namespace
