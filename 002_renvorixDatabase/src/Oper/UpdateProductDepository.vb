Namespace Oper
	''' <summary>
	''' 库房盘点
	''' </summary>
	Public Class UpdateProductDepository
		''' <summary>
		''' 执行库房盘点
		''' </summary>
		''' <param name="ProductID">产品编号</param>
		''' <param name="StoreRoomID">库房编号</param>
		''' <param name="TakeStockKeyName">盘点主键</param>
		''' <param name="TakeStockDate">盘点日期</param>
		''' <returns>返回结果类型[ReturnResult]</returns>
		''' <remarks>[操作]库房盘点</remarks>
		Public Shared Function Exec(ByVal ProductID As Long, _
			ByVal StoreRoomID As Long, _
			ByVal TakeStockKeyName As String, _
			ByVal TakeStockDate As String) As ReturnResult

			' Doubles each single quote so the value stays inside the quoted literal built below.
			' The type check holds for any non-null String, but a Nothing argument makes GetType
			' throw NullReferenceException before any SQL is built.
			If TakeStockKeyName.GetType.Name = "String" Then TakeStockKeyName = Replace(TakeStockKeyName, "'", "''")
			If TakeStockDate.GetType.Name = "String" Then TakeStockDate = Replace(TakeStockDate, "'", "''")
			' The two IDs are written unquoted as their decimal text, and the two strings are
			' quoted. For example, 12, 3, "K'1", "D" give Oper_UpdateProductDepository
			' 12,3,'K''1','D'. The ReturnResult is whatever ExecuteSQL reports for that command.
			Return My.MyDB.GetDataOption.ExecuteSQL("Oper_UpdateProductDepository " & ProductID & "," & StoreRoomID & ",'" & TakeStockKeyName & "','" & TakeStockDate & "'")
		End Function

		''' <summary>
		''' 获取执行字符串
		''' </summary>
		''' <param name="ProductID">产品编号</param>
		''' <param name="StoreRoomID">库房编号</param>
		''' <param name="TakeStockKeyName">盘点主键</param>
		''' <param name="TakeStockDate">盘点日期</param>
		''' <returns>返回执行字符串</returns>
		''' <remarks>[操作]库房盘点</remarks>
		Public Shared Function GetExecString(ByVal ProductID As Long, _
			ByVal StoreRoomID As Long, _
			ByVal TakeStockKeyName As String, _
			ByVal TakeStockDate As String) As String

			' Same escaping as in Exec, so both methods produce the same text for the same inputs.
			If TakeStockKeyName.GetType.Name = "String" Then TakeStockKeyName = Replace(TakeStockKeyName, "'", "''")
			If TakeStockDate.GetType.Name = "String" Then TakeStockDate = Replace(TakeStockDate, "'", "''")
			' Returns the exact text Exec sends, without running it. When the procedure's
			' parameters change, keep the two builders identical.
			Return "Oper_UpdateProductDepository " & ProductID & "," & StoreRoomID & ",'" & TakeStockKeyName & "','" & TakeStockDate & "'"
		End Function

		''' <summary>
		''' 程序名称
		''' </summary>
		''' <returns>
		''' <para>返回程序名称</para>
		''' </returns>
		''' <remarks>[操作]库房盘点</remarks>
		Public Overloads Shared Function ToString() As String
			' Name used as the prefix in both command strings above.
			Return "Oper_UpdateProductDepository"
		End Function
	End Class
End Namespace
