Namespace Sta
	''' <summary>
	''' 客户订购及消费明细
	''' </summary>
	Public Class ClientOrderDetail
		''' <summary>
		''' 执行客户订购及消费明细
		''' </summary>
		''' <param name="TableName">资料表名称</param>
		''' <param name="OrderBillTableName">订单资料表名称</param>
		''' <param name="SaleDetailTableName">零售明细资料表名称</param>
		''' <param name="WhereString">查询语句</param>
		''' <param name="KeyName">资料主键</param>
		''' <param name="PageIndexStr">页面索引</param>
		''' <param name="PageSizeStr">页面大小</param>
		''' <returns>返回结果类型[ReturnResult]</returns>
		''' <remarks>[统计]客户订购及消费明细</remarks>
		Public Shared Function Exec(ByVal TableName As String, _
			ByVal OrderBillTableName As String, _
			ByVal SaleDetailTableName As String, _
			ByVal WhereString As String, _
			ByVal KeyName As String, _
			ByVal PageIndexStr As String, _
			ByVal PageSizeStr As String) As ReturnResult

			' Each of the seven arguments has its single quotes doubled before being wrapped in
			' quotes, so a quote in a table name or clause does not end the literal early. A
			' Nothing argument throws NullReferenceException at GetType.
			If TableName.GetType.Name = "String" Then TableName = Replace(TableName, "'", "''")
			If OrderBillTableName.GetType.Name = "String" Then OrderBillTableName = Replace(OrderBillTableName, "'", "''")
			If SaleDetailTableName.GetType.Name = "String" Then SaleDetailTableName = Replace(SaleDetailTableName, "'", "''")
			' WhereString is passed as a text value, not spliced into this command as SQL. A
			' clause like Status='A' becomes 'Status=''A''' in the command, and the procedure
			' receives Status='A'.
			If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
			If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
			' The page index and size are also sent as quoted character literals, such as '2' and
			' '20', not as numbers.
			If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
			If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
			' Arguments follow this method's parameter order: table, order-bill table, sale-detail
			' table, where clause, key, page index, page size. Reordering parameters here without
			' matching the procedure shifts every value into the wrong slot.
			Return My.MyDB.GetDataOption.ExecuteSQL("Sta_ClientOrderDetail '" & TableName & "','" & OrderBillTableName & "','" & SaleDetailTableName & "','" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
		End Function

		''' <summary>
		''' 获取执行字符串
		''' </summary>
		''' <param name="TableName">资料表名称</param>
		''' <param name="OrderBillTableName">订单资料表名称</param>
		''' <param name="SaleDetailTableName">零售明细资料表名称</param>
		''' <param name="WhereString">查询语句</param>
		''' <param name="KeyName">资料主键</param>
		''' <param name="PageIndexStr">页面索引</param>
		''' <param name="PageSizeStr">页面大小</param>
		''' <returns>返回执行字符串</returns>
		''' <remarks>[统计]客户订购及消费明细</remarks>
		Public Shared Function GetExecString(ByVal TableName As String, _
			ByVal OrderBillTableName As String, _
			ByVal SaleDetailTableName As String, _
			ByVal WhereString As String, _
			ByVal KeyName As String, _
			ByVal PageIndexStr As String, _
			ByVal PageSizeStr As String) As String

			' Same seven escapes as Exec, so the returned text matches what Exec would run.
			If TableName.GetType.Name = "String" Then TableName = Replace(TableName, "'", "''")
			If OrderBillTableName.GetType.Name = "String" Then OrderBillTableName = Replace(OrderBillTableName, "'", "''")
			If SaleDetailTableName.GetType.Name = "String" Then SaleDetailTableName = Replace(SaleDetailTableName, "'", "''")
			If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
			If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
			If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
			If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
			' Builds the identical command without executing it. Any change to the argument list
			' or order must be made in both methods.
			Return "Sta_ClientOrderDetail '" & TableName & "','" & OrderBillTableName & "','" & SaleDetailTableName & "','" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
		End Function

		''' <summary>
		''' 程序名称
		''' </summary>
		''' <returns>
		''' <para>返回程序名称</para>
		''' </returns>
		''' <remarks>[统计]客户订购及消费明细</remarks>
		Public Overloads Shared Function ToString() As String
			' Procedure name repeated as the prefix of both command strings.
			Return "Sta_ClientOrderDetail"
		End Function
	End Class
End Namespace
