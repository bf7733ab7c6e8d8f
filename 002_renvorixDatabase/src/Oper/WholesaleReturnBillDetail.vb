Namespace Oper
	''' <summary>
	''' 创建零售退货单[退单]
	''' </summary>
	Public Class WholesaleReturnBillDetail
		''' <summary>
		''' 执行创建零售退货单[退单]
		''' </summary>
		''' <param name="BillID">单据编号</param>
		''' <returns>返回结果类型[ReturnResult]</returns>
		''' <remarks>[操作]创建零售退货单[退单]</remarks>
		Public Shared Function Exec(ByVal BillID As String) As ReturnResult
			If BillID.GetType.Name = "String" Then BillID = Replace(BillID, "'", "''")
			Return My.MyDB.GetDataOption.ExecuteSQL("Oper_WholesaleReturnBillDetail '" & BillID & "'")
		End Function

		''' <summary>
		''' 获取执行字符串
		''' </summary>
		''' <param name="BillID">单据编号</param>
		''' <returns>返回执行字符串</returns>
		''' <remarks>[操作]创建零售退货单[退单]</remarks>
		Public Shared Function GetExecString(ByVal BillID As String) As String
			If BillID.GetType.Name = "String" Then BillID = Replace(BillID, "'", "''")
			Return "Oper_WholesaleReturnBillDetail '" & BillID & "'"
		End Function

		''' <summary>
		''' 程序名称
		''' </summary>
		''' <returns>
		''' <para>返回程序名称</para>
		''' </returns>
		''' <remarks>[操作]创建零售退货单[退单]</remarks>
		Public Overloads Shared Function ToString() As String
			Return "Oper_WholesaleReturnBillDetail"
		End Function
	End Class
End Namespace
