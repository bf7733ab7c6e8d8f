Namespace Sta
''' <summary>
''' Runs or builds a call with seven quoted string arguments. TempTableName, ClientName and DBName
''' come first, followed by the filter, key and paging values that the other wrappers in this
''' namespace use.
''' </summary>
Public Class StockByOneServerClient
	'该存储过程用于显示所有的产品库存（一个服务器一个客户端模式或者一个客户端模式）（注意查找的只能是一个免安装客户端的）
	'@ TempTableName                                    String
	'@ ClientName                                       String
	'@ DBName                                           String
	'@ WhereString                                      String
	'@ KeyName                                          String
	'@ PageIndexStr                                     String
	'@ PageSizeStr                                      String
	Shared Function Exec(ByVal TempTableName As String, ByVal ClientName As String, ByVal DBName As String, ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As ReturnResult
		' Only single quotes are doubled. TempTableName, ClientName and DBName go in as string
		' literals, the same way as the filter values. A Nothing argument throws at GetType before
		' any text is built.
		If TempTableName.GetType.Name = "String" Then TempTableName = Replace(TempTableName, "'", "''")
		If ClientName.GetType.Name = "String" Then ClientName = Replace(ClientName, "'", "''")
		If DBName.GetType.Name = "String" Then DBName = Replace(DBName, "'", "''")
		If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
		If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
		If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
		If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
		' For TempTableName T, ClientName C, DBName D, an empty-free filter W, key K, page 1 and
		' size 20, the command is Sta_StockByOneServerClient 'T','C','D','W','K','1','20'.
		Return My.MyDB.GetDataOption().ExecuteSQL("Sta_StockByOneServerClient '" & TempTableName & "','" & ClientName & "','" & DBName & "','" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
	End Function
	''' <summary>
	''' Repeats Exec's escaping and argument order without calling the database. Keep the two in
	''' step when a parameter is added or moved.
	''' </summary>
	Shared Function GetExecString(ByVal TempTableName As String, ByVal ClientName As String, ByVal DBName As String, ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
		If TempTableName.GetType.Name = "String" Then TempTableName = Replace(TempTableName, "'", "''")
		If ClientName.GetType.Name = "String" Then ClientName = Replace(ClientName, "'", "''")
		If DBName.GetType.Name = "String" Then DBName = Replace(DBName, "'", "''")
		If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
		If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
		If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
		If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
		Return "Sta_StockByOneServerClient '" & TempTableName & "','" & ClientName & "','" & DBName & "','" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
	End Function
	''' <summary>
	''' Returns the procedure name without arguments.
	''' </summary>
	Shared Shadows Function ToString() As String
		Return "Sta_StockByOneServerClient"
	End Function
End Class
End Namespace
