Namespace Mem
''' <summary>
''' 每日会员历史数据备份
''' </summary>
Public Class OperationHistory
	''' <summary>
	''' Runs the procedure with no arguments. The trailing space in the text matches GetExecString
	''' character for character.
	''' </summary>
	Public Overloads Shared Function Exec() As ReturnResult
		Return My.MyDB.GetDataOption().ExecuteSQL("Mem_OperationHistory ")
	End Function
	''' <summary>
	''' Returns the text Exec runs, without touching the database.
	''' </summary>
	Public Overloads Shared Function GetExecString() As String
		Return "Mem_OperationHistory "
	End Function

	Public Shared Shadows Function ToString() As String
		Return "Mem_OperationHistory"
	End Function
End Class
End Namespace
