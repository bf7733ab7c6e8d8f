Namespace Oper
	''' <summary>
	''' 更新产品库存
	''' </summary>
	Public Class UpdateProductStockByAll
		''' <summary>
		''' 执行更新产品库存
		''' </summary>
		''' <returns>返回结果类型[ReturnResult]</returns>
		''' <remarks>[操作]更新产品库存</remarks>
		Public Shared Function Exec() As ReturnResult
			Return My.MyDB.GetDataOption.ExecuteSQL("Oper_UpdateProductStockByAll ")
		End Function

		''' <summary>
		''' 获取执行字符串
		''' </summary>
		''' <returns>返回执行字符串</returns>
		''' <remarks>[操作]更新产品库存</remarks>
		Public Shared Function GetExecString() As String
			Return "Oper_UpdateProductStockByAll "
		End Function

		''' <summary>
		''' 程序名称
		''' </summary>
		''' <returns>
		''' <para>返回程序名称</para>
		''' </returns>
		''' <remarks>[操作]更新产品库存</remarks>
		Public Overloads Shared Function ToString() As String
			Return "Oper_UpdateProductStockByAll"
		End Function
	End Class
End Namespace
