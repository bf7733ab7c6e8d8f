' Column names for Oper_WholesaleDetailDV and Shared methods that return select text for it. A row
' refers to its bill through BillID and carries OrderID, OrderBillID and OrderDetailID along with
' Price0, Price, Discount, Money and ActualMoney. The common product, group and stock columns
' follow, and the list ends with bill and client fields such as BillCode, Returns, SalesMan and
' SortIndex. Constants equal their identifiers.
Namespace Oper
Public Class WholesaleDetailDV
		Public Const BillID As String = "BillID"
		Public Const id As String = "id"
		''' <summary>
		''' Price0 sits next to Price and Discount as a column of its own; this class holds names
		''' only and does not relate their values.
		''' </summary>
		Public Const Price0 As String = "Price0"
		Public Const Money As String = "Money"
		Public Const Price As String = "Price"
		Public Const Discount As String = "Discount"
		Public Const ActualMoney As String = "ActualMoney"
		Public Const Quantity As String = "Quantity"
		Public Const ProductID As String = "ProductID"
		Public Const StoreRoomID As String = "StoreRoomID"
		Public Const SupplierID As String = "SupplierID"
		''' <summary>
		''' Three order references are named: OrderID, OrderBillID and OrderDetailID. They are
		''' distinct columns, so use the constant for the key wanted.
		''' </summary>
		Public Const OrderID As String = "OrderID"
		Public Const OrderBillID As String = "OrderBillID"
		Public Const OrderDetailID As String = "OrderDetailID"
		Public Const Depository As String = "Depository"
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
		Public Const GroupID1 As String = "GroupID1"
		Public Const GroupPath1 As String = "GroupPath1"
		Public Const GroupID2 As String = "GroupID2"
		Public Const GroupPath2 As String = "GroupPath2"
		Public Const GroupID3 As String = "GroupID3"
		Public Const GroupPath3 As String = "GroupPath3"
		Public Const KeyColor As String = "KeyColor"
		Public Const State As String = "State"
		Public Const SupplierCount As String = "SupplierCount"
		Public Const CreatTime As String = "CreatTime"
		Public Const ValidPeriod As String = "ValidPeriod"
		Public Const ZBCS As String = "ZBCS"
		Public Const PublishingDate As String = "PublishingDate"
		Public Const StockQuantity As String = "StockQuantity"
		Public Const StockMoney As String = "StockMoney"
		Public Const StockActualMoney As String = "StockActualMoney"
		''' <summary>
		''' The value keeps the lower-case start of its column text, unlike Depository above; both
		''' are separate columns.
		''' </summary>
		Public Const oldDepository As String = "oldDepository"
		Public Const BillCode As String = "BillCode"
		Public Const BillSN As String = "BillSN"
		Public Const [Date] As String = "Date"
		Public Const Recorder As String = "Recorder"
		Public Const SubCompanyID As String = "SubCompanyID"
		Public Const Returns As String = "Returns"
		Public Const SalesMan As String = "SalesMan"
		Public Const ClientID As String = "ClientID"
		Public Const ClientName As String = "ClientName"
		Public Const ClientCode As String = "ClientCode"
		Public Const StoreRoomName As String = "StoreRoomName"
		Public Const SubCompany As String = "SubCompany"
		''' <summary>
		''' SortIndex is named but SelectString adds no order by, so rows come back in whatever
		''' order the database returns unless the caller adds one.
		''' </summary>
		Public Const SortIndex As String = "SortIndex"

	Public Overloads Shared Function ToString() As String
		Return "Oper_WholesaleDetailDV"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_WholesaleDetailDV"
	End Function
	Public Overloads Shared Function SelectString(colstring As String) As String
		' With colstring "BillID,OrderDetailID,Quantity" the result is "select
		' BillID,OrderDetailID,Quantity from Oper_WholesaleDetailDV".
		Return "select " + colstring + " from Oper_WholesaleDetailDV"
	End Function
End Class
End Namespace
