' Column names for Oper_SaleDetail and the select text over it. A row carries BillID with
' Quantity, Price, Discount, Money and ActualMoney, then fields also found in SaleBill such as
' BillCode, ClientID and SalesMan, client descriptors, and the full set of product and stock
' columns. Each constant's value matches its identifier, and the three methods are Shared and
' return strings only.
Namespace Oper
Public Class SaleDetail
		Public Const id As String = "id"
		Public Const BillID As String = "BillID"
		Public Const Quantity As String = "Quantity"
		Public Const Money As String = "Money"
		Public Const Discount As String = "Discount"
		Public Const Price As String = "Price"
		Public Const ActualMoney As String = "ActualMoney"
		Public Const ProductID As String = "ProductID"
		Public Const StoreRoomID As String = "StoreRoomID"
		Public Const SupplierID As String = "SupplierID"
		Public Const BillCode As String = "BillCode"
		Public Const BillSN As String = "BillSN"
		Public Const ClientID As String = "ClientID"
		''' <summary>
		''' Bracketed because Date is a Visual Basic keyword; SaleBill names a column with the same
		''' text.
		''' </summary>
		Public Const [Date] As String = "Date"
		Public Const Recorder As String = "Recorder"
		Public Const Returns As String = "Returns"
		Public Const SubCompanyID As String = "SubCompanyID"
		Public Const SalesMan As String = "SalesMan"
		Public Const ClientName As String = "ClientName"
		Public Const ClientCode As String = "ClientCode"
		''' <summary>
		''' SaleForm and ClientGroupPath have no counterpart in SaleBill, so a caller that reads
		''' both objects must not look them up in the bill rows.
		''' </summary>
		Public Const SaleForm As String = "SaleForm"
		Public Const ClientGroupPath As String = "ClientGroupPath"
		Public Const BarCode As String = "BarCode"
		Public Const CustomCode As String = "CustomCode"
		Public Const Name As String = "Name"
		Public Const Price0 As String = "Price0"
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
		''' <summary>
		''' Unlike the other product-detail classes here, this one also names LastInPrice next to
		''' LastInDiscount.
		''' </summary>
		Public Const LastInPrice As String = "LastInPrice"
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
		Public Const PublishingDate As String = "PublishingDate"
		''' <summary>
		''' The per-row StockQuantity, StockMoney and StockActualMoney are separate from the
		''' TotalStock columns named above; both sets come back from a select * query.
		''' </summary>
		Public Const StockQuantity As String = "StockQuantity"
		Public Const StockMoney As String = "StockMoney"
		Public Const StockActualMoney As String = "StockActualMoney"
		Public Const SupplierName As String = "SupplierName"
		Public Const StoreRoomName As String = "StoreRoomName"
		Public Const SubCompany As String = "SubCompany"

	''' <summary>
	''' Called on the type, this gives "Oper_SaleDetail", the name both SelectString overloads
	''' embed.
	''' </summary>
	Public Overloads Shared Function ToString() As String
		Return "Oper_SaleDetail"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_SaleDetail"
	End Function
	''' <summary>
	''' For colstring "BillID,ProductID,Quantity" the text is "select BillID,ProductID,Quantity from
	''' Oper_SaleDetail"; the list is copied unchanged.
	''' </summary>
	Public Overloads Shared Function SelectString(colstring As String) As String
		Return "select " + colstring + " from Oper_SaleDetail"
	End Function
End Class
End Namespace
