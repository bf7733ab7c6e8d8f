Namespace Mem
''' <summary>
''' 按时间运行
''' </summary>
Public Class OperationByDate
	Public Overloads Shared Function Exec(ByVal DateString As String, ByVal WhereString As String) As ReturnResult
		If DateString.GetType().Name = "String" Then DateString = Replace(DateString, "'", "''")
If WhereString.GetType().Name = "String" Then WhereString = Replace(WhereString, "'", "''")
Dim result As ReturnResult = My.MyDB.GetDataOption().ExecuteSQL("Mem_OperationByDate '" & DateString & "','" & WhereString & "'")
		Return result
	End Function
	Public Overloads Shared Function GetExecString(ByVal DateString As String, ByVal WhereString As String) As String
		If DateString.GetType().Name = "String" Then DateString = Replace(DateString, "'", "''")
If WhereString.GetType().Name = "String" Then WhereString = Replace(WhereString, "'", "''")
Return "Mem_OperationByDate '" & DateString & "','" & WhereString & "'"
	End Function

	Public Shared Shadows Function ToString() As String
		Return "Mem_OperationByDate"
	End Function
End Class
End Namespace
