Namespace Oper
	''' <summary>
	''' 销售订单验证
	''' </summary>
	Public Class WholesaleOrderValidate
		''' <summary>
		''' 执行销售订单验证
		''' </summary>
		''' <param name="BillID">单据编号</param>
		''' <param name="ClientID">客户编号</param>
		''' <param name="StoreRoomID">库房编号</param>
		''' <param name="BarCode">条码</param>
		''' <returns>返回结果类型[ReturnResult]</returns>
		''' <remarks>[操作]销售订单验证</remarks>
		Public Shared Function Exec(ByVal BillID As Long, _
			ByVal ClientID As Long, _
			ByVal StoreRoomID As Long, _
			ByVal BarCode As String) As ReturnResult

			If BarCode.GetType.Name = "String" Then BarCode = Replace(BarCode, "'", "''")
			Return My.MyDB.GetDataOption.ExecuteSQL("Oper_WholesaleOrderValidate " & BillID & "," & ClientID & "," & StoreRoomID & ",'" & BarCode & "'")
		End Function

		''' <summary>
		''' 获取执行字符串
		''' </summary>
		''' <param name="BillID">单据编号</param>
		''' <param name="ClientID">客户编号</param>
		''' <param name="StoreRoomID">库房编号</param>
		''' <param name="BarCode">条码</param>
		''' <returns>返回执行字符串</returns>
		''' <remarks>[操作]销售订单验证</remarks>
		Public Shared Function GetExecString(ByVal BillID As Long, _
			ByVal ClientID As Long, _
			ByVal StoreRoomID As Long, _
			ByVal BarCode As String) As String

			If BarCode.GetType.Name = "String" Then BarCode = Replace(BarCode, "'", "''")
			Return "Oper_WholesaleOrderValidate " & BillID & "," & ClientID & "," & StoreRoomID & ",'" & BarCode & "'"
		End Function

		''' <summary>
		''' 程序名称
		''' </summary>
		''' <returns>
		''' <para>返回程序名称</para>
		''' </returns>
		''' <remarks>[操作]销售订单验证</remarks>
		Public Overloads Shared Function ToString() As String
			Return "Oper_WholesaleOrderValidate"
		End Function
	End Class
End Namespace
