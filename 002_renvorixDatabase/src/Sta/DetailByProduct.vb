Namespace Sta
	''' <summary>
	''' 统计奖金零售清单
	''' </summary>
	Public Class DetailByProduct
		''' <summary>
		''' 执行统计奖金零售清单
		''' </summary>
		''' <param name="TableName">资料表名称</param>
		''' <param name="WhereString">查询语句</param>
		''' <param name="OrderString">排序</param>
		''' <param name="KeyName">资料主键</param>
		''' <param name="PageIndexStr">页面索引</param>
		''' <param name="PageSizeStr">页面大小</param>
		''' <returns>返回结果类型[ReturnResult]</returns>
		''' <remarks>[统计]统计奖金零售清单</remarks>
		Public Shared Function Exec(ByVal TableName As String, _
			ByVal WhereString As String, _
			ByVal OrderString As String, _
			ByVal KeyName As String, _
			ByVal PageIndexStr As String, _
			ByVal PageSizeStr As String) As ReturnResult

			' Each of the six string arguments has its single quotes doubled so it stays inside
			' its own quoted literal. A Nothing argument throws NullReferenceException at GetType
			' before the command is built.
			If TableName.GetType.Name = "String" Then TableName = Replace(TableName, "'", "''")
			If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
			' OrderString is escaped the same way, so an ordering such as Name DESC arrives as the
			' literal 'Name DESC' rather than as part of the command's own syntax.
			If OrderString.GetType.Name = "String" Then OrderString = Replace(OrderString, "'", "''")
			If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
			' Page index and size are strings and go out as quoted literals, such as '1' and '50'.
			If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
			If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
			' Arguments go out in declaration order. For example, TableName "T", WhereString
			' "Kind='x'", OrderString "Id", KeyName "Id", page "1" and size "50" yield
			' Sta_DetailByProduct 'T','Kind=''x''','Id','Id','1','50'.
			Return My.MyDB.GetDataOption.ExecuteSQL("Sta_DetailByProduct '" & TableName & "','" & WhereString & "','" & OrderString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
		End Function

		''' <summary>
		''' 获取执行字符串
		''' </summary>
		''' <param name="TableName">资料表名称</param>
		''' <param name="WhereString">查询语句</param>
		''' <param name="OrderString">排序</param>
		''' <param name="KeyName">资料主键</param>
		''' <param name="PageIndexStr">页面索引</param>
		''' <param name="PageSizeStr">页面大小</param>
		''' <returns>返回执行字符串</returns>
		''' <remarks>[统计]统计奖金零售清单</remarks>
		Public Shared Function GetExecString(ByVal TableName As String, _
			ByVal WhereString As String, _
			ByVal OrderString As String, _
			ByVal KeyName As String, _
			ByVal PageIndexStr As String, _
			ByVal PageSizeStr As String) As String

			' Same escaping as Exec, keeping both outputs identical for identical inputs.
			If TableName.GetType.Name = "String" Then TableName = Replace(TableName, "'", "''")
			If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
			If OrderString.GetType.Name = "String" Then OrderString = Replace(OrderString, "'", "''")
			If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
			If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
			If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
			' Returns Exec's command text without running it; the two must stay in step.
			Return "Sta_DetailByProduct '" & TableName & "','" & WhereString & "','" & OrderString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
		End Function

		''' <summary>
		''' 程序名称
		''' </summary>
		''' <returns>
		''' <para>返回程序名称</para>
		''' </returns>
		''' <remarks>[统计]统计奖金零售清单</remarks>
		Public Overloads Shared Function ToString() As String
			' Name that prefixes both command strings.
			Return "Sta_DetailByProduct"
		End Function
	End Class
End Namespace
