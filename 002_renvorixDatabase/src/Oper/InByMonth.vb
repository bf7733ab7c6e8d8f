Namespace Oper
Public Class InByMonth
	''' <summary>
	''' RowFilter comes first, before the dates, unlike InByDay where the condition is last. All
	''' three are quoted literals, so x, y and z give Oper_InByMonth 'x','y','z'.
	''' </summary>
	Public Overloads Shared Function Exec(ByVal RowFilter As String, ByVal BeginDate As String, ByVal EndDate As String) As ReturnResult
		If TypeOf RowFilter Is String Then RowFilter = Replace(RowFilter, "'", "''")
If TypeOf BeginDate Is String Then BeginDate = Replace(BeginDate, "'", "''")
' The dates are text, so no format check happens here. Whatever the caller passes reaches the
' procedure unchanged apart from doubled quotes.
If TypeOf EndDate Is String Then EndDate = Replace(EndDate, "'", "''")
		Return My.MyDB.GetDataOption().ExecuteSQL("Oper_InByMonth '" & RowFilter & "','" & BeginDate & "','" & EndDate & "'")
	End Function
	''' <summary>
	''' Mirrors Exec and returns the text without running it.
	''' </summary>
	Public Overloads Shared Function GetExecString(ByVal RowFilter As String, ByVal BeginDate As String, ByVal EndDate As String) As String
		If TypeOf RowFilter Is String Then RowFilter = Replace(RowFilter, "'", "''")
If TypeOf BeginDate Is String Then BeginDate = Replace(BeginDate, "'", "''")
If TypeOf EndDate Is String Then EndDate = Replace(EndDate, "'", "''")
Return "Oper_InByMonth '" & RowFilter & "','" & BeginDate & "','" & EndDate & "'"
	End Function

	Public Shared Shadows Function ToString() As String
		Return "Oper_InByMonth"
	End Function
End Class
End Namespace
