Namespace Oper
Public Class InByDay
	''' <summary>
	''' Year and Month are joined unquoted and WhereString as one literal, so a where text a='b'
	''' ends the call as ,'a=''b'''. The Integers are not range-checked here.
	''' </summary>
	Public Overloads Shared Function Exec(ByVal Year As Integer, ByVal Month As Integer, ByVal WhereString As String) As ReturnResult
		If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
		Return My.MyDB.GetDataOption().ExecuteSQL("Oper_InByDay " & Year & "," & Month & ",'" & WhereString & "'")
	End Function
	''' <summary>
	''' Returns the same text as Exec without running it.
	''' </summary>
	Public Overloads Shared Function GetExecString(ByVal Year As Integer, ByVal Month As Integer, ByVal WhereString As String) As String
		If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
Return "Oper_InByDay " & Year & "," & Month & ",'" & WhereString & "'"
	End Function

	Public Shared Shadows Function ToString() As String
		Return "Oper_InByDay"
	End Function
End Class
End Namespace
