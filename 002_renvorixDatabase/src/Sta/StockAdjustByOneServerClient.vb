Namespace Sta
''' <summary>
''' Wraps one stored procedure call. Exec sends the command through the shared data option and
''' returns its ReturnResult, and GetExecString builds the same text without running it. Both send
''' all ten arguments as quoted strings, so they must keep the same order.
''' </summary>
Public Class StockAdjustByOneServerClient
	'操作步骤
	'仓库的库存调整后,找出不在当前帐套的产品对应的产品(库存不足的)(通过仓库1)
	'再把这些产品添加到现在库存不足的list中(库存为0)
	'@ DBName1                                          String
	'@ DBName2                                          String
	'@ StoreRoomID1                                     String
	'@ StoreRoomID2                                     String
	'@ StockQuantity1                                   String
	'@ StockQuantity2                                   String
	'@ WhereString                                      String
	'@ KeyName                                          String
	'@ PageIndexStr                                     String
	'@ PageSizeStr                                      String
	Shared Function Exec(ByVal DBName1 As String, ByVal DBName2 As String, ByVal StoreRoomID1 As String, ByVal StoreRoomID2 As String, ByVal StockQuantity1 As String, ByVal StockQuantity2 As String, ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As ReturnResult
		' Each parameter is a String, so this check passes for any value that is not Nothing. A
		' Nothing argument makes GetType throw a NullReferenceException before any SQL is built.
		' Each single quote is doubled so the value stays inside its literal, e.g. a WhereString
		' of Name='A' becomes Name=''A''.
		If DBName1.GetType.Name = "String" Then DBName1 = Replace(DBName1, "'", "''")
		If DBName2.GetType.Name = "String" Then DBName2 = Replace(DBName2, "'", "''")
		If StoreRoomID1.GetType.Name = "String" Then StoreRoomID1 = Replace(StoreRoomID1, "'", "''")
		If StoreRoomID2.GetType.Name = "String" Then StoreRoomID2 = Replace(StoreRoomID2, "'", "''")
		If StockQuantity1.GetType.Name = "String" Then StockQuantity1 = Replace(StockQuantity1, "'", "''")
		If StockQuantity2.GetType.Name = "String" Then StockQuantity2 = Replace(StockQuantity2, "'", "''")
		If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
		If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
		If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
		If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
		' The order is DBName1, DBName2, StoreRoomID1, StoreRoomID2, StockQuantity1,
		' StockQuantity2, WhereString, KeyName, PageIndexStr, PageSizeStr. It is positional, so a
		' change here that the procedure's parameter list does not match puts values into the
		' wrong parameters.
		Return My.MyDB.GetDataOption().ExecuteSQL("Sta_StockAdjustByOneServerClient '" & DBName1 & "','" & DBName2 & "','" & StoreRoomID1 & "','" & StoreRoomID2 & "','" & StockQuantity1 & "','" & StockQuantity2 & "','" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
	End Function
	''' <summary>
	''' Returns the command text Exec would run. Its escaping and concatenation must change together
	''' with Exec's.
	''' </summary>
	Shared Function GetExecString(ByVal DBName1 As String, ByVal DBName2 As String, ByVal StoreRoomID1 As String, ByVal StoreRoomID2 As String, ByVal StockQuantity1 As String, ByVal StockQuantity2 As String, ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
		If DBName1.GetType.Name = "String" Then DBName1 = Replace(DBName1, "'", "''")
		If DBName2.GetType.Name = "String" Then DBName2 = Replace(DBName2, "'", "''")
		If StoreRoomID1.GetType.Name = "String" Then StoreRoomID1 = Replace(StoreRoomID1, "'", "''")
		If StoreRoomID2.GetType.Name = "String" Then StoreRoomID2 = Replace(StoreRoomID2, "'", "''")
		If StockQuantity1.GetType.Name = "String" Then StockQuantity1 = Replace(StockQuantity1, "'", "''")
		If StockQuantity2.GetType.Name = "String" Then StockQuantity2 = Replace(StockQuantity2, "'", "''")
		If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
		If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
		If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
		If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
		Return "Sta_StockAdjustByOneServerClient '" & DBName1 & "','" & DBName2 & "','" & StoreRoomID1 & "','" & StoreRoomID2 & "','" & StockQuantity1 & "','" & StockQuantity2 & "','" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
	End Function
	''' <summary>
	''' As a Shared Shadows function it hides the inherited ToString and gives the bare procedure
	''' name with no arguments.
	''' </summary>
	Shared Shadows Function ToString() As String
		Return "Sta_StockAdjustByOneServerClient"
	End Function
End Class
End Namespace
