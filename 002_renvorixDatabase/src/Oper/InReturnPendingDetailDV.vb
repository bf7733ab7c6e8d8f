' Lists the column names of Oper_InReturnPendingDetailDV and produces select statements over it.
' The names follow the same order as InOrderPendingDetailDV, each value equal to its identifier.
' The methods are Shared string builders that never open a connection.
Namespace Oper
Public Class InReturnPendingDetailDV
		Public Const id As String = "id"
		''' <summary>
		''' Bracketed only because Date is reserved in Visual Basic; the text handed to lookups is
		''' Date.
		''' </summary>
		Public Const [Date] As String = "Date"
		Public Const Quantity As String = "Quantity"
		Public Const ProductID As String = "ProductID"
		Public Const SupplierID As String = "SupplierID"
		''' <summary>
		''' ReturnBillID stands where InOrderPendingDetailDV has SaleOrderID, SaleOrderClientID and
		''' GroupID, and this class also has no ClientName, so code shared between the two must not
		''' use those constants here.
		''' </summary>
		Public Const ReturnBillID As String = "ReturnBillID"
		Public Const Remark As String = "Remark"
		Public Const Recorder As String = "Recorder"
		Public Const BarCode As String = "BarCode"
		Public Const CustomCode As String = "CustomCode"
		Public Const Name As String = "Name"
		Public Const AnotherName As String = "AnotherName"
		Public Const Subject As String = "Subject"
		Public Const Author As String = "Author"
		Public Const PublishingCompany As String = "PublishingCompany"
		Public Const SizeFormat As String = "SizeFormat"
		Public Const Revision As String = "Revision"
		Public Const NameSpell As String = "NameSpell"
		Public Const LastInDate As String = "LastInDate"
		Public Const LastInDiscount As String = "LastInDiscount"
		Public Const AllSupplierID As String = "AllSupplierID"
		Public Const LastSupplierID As String = "LastSupplierID"
		Public Const LastSupplierName As String = "LastSupplierName"
		Public Const AveragePurchasePrice As String = "AveragePurchasePrice"
		Public Const TotalStockQuantity As String = "TotalStockQuantity"
		Public Const TotalStockMoney As String = "TotalStockMoney"
		Public Const TotalStockActualMoney As String = "TotalStockActualMoney"
		Public Const GroupPath1 As String = "GroupPath1"
		Public Const GroupPath2 As String = "GroupPath2"
		Public Const GroupPath3 As String = "GroupPath3"
		Public Const KeyColor As String = "KeyColor"
		Public Const State As String = "State"
		Public Const SupplierCount As String = "SupplierCount"
		Public Const CreatTime As String = "CreatTime"
		Public Const ValidPeriod As String = "ValidPeriod"
		Public Const Price0 As String = "Price0"
		Public Const ProductState As String = "ProductState"
		Public Const SupplierName As String = "SupplierName"

	''' <summary>
	''' Returns the same object name that both SelectString overloads embed, so a caller needing
	''' just the name can take it from here.
	''' </summary>
	Public Overloads Shared Function ToString() As String
		Return "Oper_InReturnPendingDetailDV"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_InReturnPendingDetailDV"
	End Function
	''' <summary>
	''' No quoting or checking is applied to colstring: passing "id, BarCode" gives "select id,
	''' BarCode from Oper_InReturnPendingDetailDV", and the caller must supply names that exist in
	''' this object.
	''' </summary>
	Public Overloads Shared Function SelectString(colstring As String) As String
		Return "select " + colstring + " from Oper_InReturnPendingDetailDV"
	End Function
End Class
End Namespace
