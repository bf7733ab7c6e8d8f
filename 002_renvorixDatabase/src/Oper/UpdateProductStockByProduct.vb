Namespace Oper
	''' <summary>
	''' 更新产品库存[指定产品编号]
	''' </summary>
	Public Class UpdateProductStockByProduct
		''' <summary>
		''' 执行更新产品库存[指定产品编号]
		''' </summary>
		''' <param name="ProductID">产品编号</param>
		''' <returns>返回结果类型[ReturnResult]</returns>
		''' <remarks>[操作]更新产品库存[指定产品编号]</remarks>
		Public Shared Function Exec(ByVal ProductID As Long) As ReturnResult
			Return My.MyDB.GetDataOption.ExecuteSQL("Oper_UpdateProductStockByProduct " & ProductID & "")
		End Function

		''' <summary>
		''' 获取执行字符串
		''' </summary>
		''' <param name="ProductID">产品编号</param>
		''' <returns>返回执行字符串</returns>
		''' <remarks>[操作]更新产品库存[指定产品编号]</remarks>
		Public Shared Function GetExecString(ByVal ProductID As Long) As String
			Return "Oper_UpdateProductStockByProduct " & ProductID & ""
		End Function

		''' <summary>
		''' 程序名称
		''' </summary>
		''' <returns>
		''' <para>返回程序名称</para>
		''' </returns>
		''' <remarks>[操作]更新产品库存[指定产品编号]</remarks>
		Public Overloads Shared Function ToString() As String
			Return "Oper_UpdateProductStockByProduct"
		End Function
	End Class
End Namespace
