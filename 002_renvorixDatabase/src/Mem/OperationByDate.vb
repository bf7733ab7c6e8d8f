Namespace Mem
''' <summary>
''' 按时间运行
''' </summary>
Public Class OperationByDate
	''' <summary>
	''' Both strings go in as quoted literals, so the procedure receives DateString and WhereString
	''' as text. This method does not check or format the date.
	''' </summary>
	Public Overloads Shared Function Exec(ByVal DateString As String, ByVal WhereString As String) As ReturnResult
		If TypeOf DateString Is String Then DateString = Replace(DateString, "'", "''")
' WhereString is sent as one literal, so a condition such as Name='x' arrives as 'Name=''x''' with
' its quotes doubled.
If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
		Return My.MyDB.GetDataOption().ExecuteSQL("Mem_OperationByDate '" & DateString & "','" & WhereString & "'")
	End Function
	''' <summary>
	''' Returns the exact text Exec would run, built without touching the database.
	''' </summary>
	Public Overloads Shared Function GetExecString(ByVal DateString As String, ByVal WhereString As String) As String
		If TypeOf DateString Is String Then DateString = Replace(DateString, "'", "''")
If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
Return "Mem_OperationByDate '" & DateString & "','" & WhereString & "'"
	End Function

	Public Shared Shadows Function ToString() As String
		Return "Mem_OperationByDate"
	End Function
End Class
End Namespace
