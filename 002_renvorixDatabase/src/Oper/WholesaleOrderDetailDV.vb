' Column names for Oper_WholesaleOrderDetailDV and Shared builders of select text. A row carries
' BillID, Price0, Price, Discount, Money, ActualMoney and Quantity, plus GroupID, Remark and
' OrderType. The product and stock columns follow with ProductState and OrderCompleted, and then
' bill and client fields such as BillType and SortIndex. Each value equals its identifier.
Namespace Oper
Public Class WholesaleOrderDetailDV
		Public Const BillID As String = "BillID"
		Public Const id As String = "id"
		Public Const Price0 As String = "Price0"
		Public Const Money As String = "Money"
		Public Const Price As String = "Price"
		Public Const Discount As String = "Discount"
		Public Const ActualMoney As String = "ActualMoney"
		Public Const Quantity As String = "Quantity"
		Public Const ProductID As String = "ProductID"
		Public Const StoreRoomID As String = "StoreRoomID"
		''' <summary>
		''' Only a single GroupID is named here, while the group paths are numbered 1 to 3; there
		''' are no GroupID1 to GroupID3 constants as in WholesaleDetailDV.
		''' </summary>
		Public Const GroupID As String = "GroupID"
		Public Const Remark As String = "Remark"
		Public Const OrderType As String = "OrderType"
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
		''' <summary>
		''' State and ProductState are two columns, so the constants are not interchangeable.
		''' </summary>
		Public Const State As String = "State"
		Public Const SupplierCount As String = "SupplierCount"
		Public Const CreatTime As String = "CreatTime"
		Public Const ValidPeriod As String = "ValidPeriod"
		Public Const PublishingDate As String = "PublishingDate"
		Public Const ProductState As String = "ProductState"
		''' <summary>
		''' OrderCompleted and OrderType are named only in this detail class; WholesaleDetailDV
		''' instead refers back to orders through OrderID, OrderBillID and OrderDetailID.
		''' </summary>
		Public Const OrderCompleted As String = "OrderCompleted"
		Public Const BillCode As String = "BillCode"
		Public Const BillSN As String = "BillSN"
		Public Const [Date] As String = "Date"
		Public Const Recorder As String = "Recorder"
		Public Const SubCompanyID As String = "SubCompanyID"
		Public Const ClientID As String = "ClientID"
		Public Const BillType As String = "BillType"
		Public Const ClientName As String = "ClientName"
		Public Const ClientCode As String = "ClientCode"
		''' <summary>
		''' StockQuantity is the only per-row stock column here; StockMoney and StockActualMoney are
		''' not named, although the TotalStock ones are.
		''' </summary>
		Public Const StockQuantity As String = "StockQuantity"
		Public Const StoreRoomName As String = "StoreRoomName"
		Public Const SubCompany As String = "SubCompany"
		Public Const SortIndex As String = "SortIndex"

	Public Overloads Shared Function ToString() As String
		Return "Oper_WholesaleOrderDetailDV"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_WholesaleOrderDetailDV"
	End Function
	Public Overloads Shared Function SelectString(colstring As String) As String
		' With colstring "ProductID,Quantity,OrderCompleted" the result is "select
		' ProductID,Quantity,OrderCompleted from Oper_WholesaleOrderDetailDV".
		Return "select " + colstring + " from Oper_WholesaleOrderDetailDV"
	End Function
End Class
End Namespace
