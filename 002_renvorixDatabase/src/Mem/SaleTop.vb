Namespace Mem
''' <summary>
''' 会员消费排行
''' </summary>
Public Class SaleTop
	''' <summary>
	''' All four arguments go in as quoted literals in the order BeginDate, EndDate, MemberType,
	''' SortType. For example, x, y, 1 and 2 give Mem_SaleTop 'x','y','1','2'.
	''' </summary>
	Public Overloads Shared Function Exec(ByVal BeginDate As String, ByVal EndDate As String, ByVal MemberType As String, ByVal SortType As String) As ReturnResult
		If TypeOf BeginDate Is String Then BeginDate = Replace(BeginDate, "'", "''")
If TypeOf EndDate Is String Then EndDate = Replace(EndDate, "'", "''")
If TypeOf MemberType Is String Then MemberType = Replace(MemberType, "'", "''")
' Quotes are doubled separately in each argument. A Nothing argument skips the replace and appears
' as an empty literal ''.
If TypeOf SortType Is String Then SortType = Replace(SortType, "'", "''")
		Return My.MyDB.GetDataOption().ExecuteSQL("Mem_SaleTop '" & BeginDate & "','" & EndDate & "','" & MemberType & "','" & SortType & "'")
	End Function
	''' <summary>
	''' Mirrors Exec step for step and returns the text instead of running it. A change to argument
	''' order in one method must be made in the other too.
	''' </summary>
	Public Overloads Shared Function GetExecString(ByVal BeginDate As String, ByVal EndDate As String, ByVal MemberType As String, ByVal SortType As String) As String
		If TypeOf BeginDate Is String Then BeginDate = Replace(BeginDate, "'", "''")
If TypeOf EndDate Is String Then EndDate = Replace(EndDate, "'", "''")
If TypeOf MemberType Is String Then MemberType = Replace(MemberType, "'", "''")
If TypeOf SortType Is String Then SortType = Replace(SortType, "'", "''")
Return "Mem_SaleTop '" & BeginDate & "','" & EndDate & "','" & MemberType & "','" & SortType & "'"
	End Function

	''' <summary>
	''' The Shared version shadows the inherited ToString and returns only the procedure name, with
	''' no arguments.
	''' </summary>
	Public Shared Shadows Function ToString() As String
		Return "Mem_SaleTop"
	End Function
End Class
End Namespace
