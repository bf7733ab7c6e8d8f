' Names the columns of Oper_TakeStock_RecordDV and builds select text for it through Shared
' methods. BeginDate and EndDate each have their own stock quantity, money and actual money
' columns, with Finished and the current Stock figures named alongside.
Namespace Oper
Public Class TakeStock_RecordDV
		Public Const id As String = "id"
		Public Const KeyName As String = "KeyName"
		Public Const StoreRoomID As String = "StoreRoomID"
		Public Const BeginDate As String = "BeginDate"
		Public Const BeginStockQuantity As String = "BeginStockQuantity"
		Public Const BeginStockMoney As String = "BeginStockMoney"
		Public Const BeginStockActualMoney As String = "BeginStockActualMoney"
		Public Const EndDate As String = "EndDate"
		Public Const EndStockQuantity As String = "EndStockQuantity"
		Public Const EndStockMoney As String = "EndStockMoney"
		Public Const EndStockActualMoney As String = "EndStockActualMoney"
		''' <summary>
		''' Finished is named only here among the stock-take classes; TakeStock_BillDV has Auditing
		''' instead.
		''' </summary>
		Public Const Finished As String = "Finished"
		Public Const Remark As String = "Remark"
		Public Const StoreRoomName As String = "StoreRoomName"
		Public Const StockQuantity As String = "StockQuantity"
		Public Const StockMoney As String = "StockMoney"
		Public Const StockActualMoney As String = "StockActualMoney"

	Public Overloads Shared Function ToString() As String
		Return "Oper_TakeStock_RecordDV"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_TakeStock_RecordDV"
	End Function
	''' <summary>
	''' SelectString(BeginDate + "," + EndDate) returns "select BeginDate,EndDate from
	''' Oper_TakeStock_RecordDV".
	''' </summary>
	Public Overloads Shared Function SelectString(colstring As String) As String
		Return "select " + colstring + " from Oper_TakeStock_RecordDV"
	End Function
End Class
End Namespace
