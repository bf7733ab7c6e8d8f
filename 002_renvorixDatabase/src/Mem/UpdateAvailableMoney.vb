Namespace Mem
Public Class UpdateAvailableMoney
	''' <summary>
	''' Runs the procedure with no arguments; GetExecString returns the same text.
	''' </summary>
	Public Overloads Shared Function Exec() As ReturnResult
		Return My.MyDB.GetDataOption().ExecuteSQL("Mem_UpdateAvailableMoney ")
	End Function
	Public Overloads Shared Function GetExecString() As String
		Return "Mem_UpdateAvailableMoney "
	End Function

	''' <summary>
	''' Because it is Shared and Shadows, UpdateAvailableMoney.ToString() gives the procedure name
	''' rather than the type name.
	''' </summary>
	Public Shared Shadows Function ToString() As String
		Return "Mem_UpdateAvailableMoney"
	End Function
End Class
End Namespace
