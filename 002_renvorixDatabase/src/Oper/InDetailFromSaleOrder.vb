Namespace Oper
Public Class InDetailFromSaleOrder
	''' <summary>
	''' The paging values are strings and are quoted like the filter and key name. Page 2 of size
	''' 20, with where text w and key name k, becomes Oper_InDetailFromSaleOrder 'w','k','2','20';
	''' nothing here checks that the paging values are numeric.
	''' </summary>
	Public Overloads Shared Function Exec(ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As ReturnResult
		If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
If TypeOf KeyName Is String Then KeyName = Replace(KeyName, "'", "''")
If TypeOf PageIndexStr Is String Then PageIndexStr = Replace(PageIndexStr, "'", "''")
' Each of the four arguments is quote-doubled on its own. A Nothing argument fails the TypeOf test
' and is joined as empty text, giving ''.
If TypeOf PageSizeStr Is String Then PageSizeStr = Replace(PageSizeStr, "'", "''")
		Return My.MyDB.GetDataOption().ExecuteSQL("Oper_InDetailFromSaleOrder '" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
	End Function
	''' <summary>
	''' Returns the exact text Exec passes to ExecuteSQL.
	''' </summary>
	Public Overloads Shared Function GetExecString(ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
		If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
If TypeOf KeyName Is String Then KeyName = Replace(KeyName, "'", "''")
If TypeOf PageIndexStr Is String Then PageIndexStr = Replace(PageIndexStr, "'", "''")
If TypeOf PageSizeStr Is String Then PageSizeStr = Replace(PageSizeStr, "'", "''")
Return "Oper_InDetailFromSaleOrder '" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
	End Function

	''' <summary>
	''' The Shared Shadows ToString returns only the procedure name.
	''' </summary>
	Public Shared Shadows Function ToString() As String
		Return "Oper_InDetailFromSaleOrder"
	End Function
End Class
End Namespace
