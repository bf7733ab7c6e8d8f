' Supplies the column names and SELECT text for the Oper_WholesaleOrderValidate_DetailDV database
' object, so callers can build queries without writing those names as literals. Its constants and
' functions are all shared, so it holds no state and needs no call order.
Namespace Oper
Public Class WholesaleOrderValidate_DetailDV	
	''' <summary>
	''' Each constant's value is exactly its own identifier, keeping the same case, so it can be
	''' used directly as a column key.
	''' </summary>
	Public Const id As String = "id"
	Public Const BillID As String = "BillID"
	Public Const ProductID As String = "ProductID"
	Public Const BarCode As String = "BarCode"
	Public Const OrderProductName As String = "OrderProductName"
	Public Const OrderQuantity As String = "OrderQuantity"
	Public Const LastSaleTime As String = "LastSaleTime"
	Public Const SaleQuantity As String = "SaleQuantity"
	Public Const State As String = "State"
	Public Const Price0 As String = "Price0"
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
	Public Const SupplierCount As String = "SupplierCount"
	Public Const CreatTime As String = "CreatTime"
	Public Const ValidPeriod As String = "ValidPeriod"
	Public Const ZBCS As String = "ZBCS"
	Public Const StockQuantity As String = "StockQuantity"
	Public Const Depository As String = "Depository"
	''' <summary>
	''' The brackets let the VB keyword Date serve as a constant name, and its value is still
	''' "Date".
	''' </summary>
	Public Const [Date] As String = "Date"
	Public Const Recorder As String = "Recorder"
	Public Const SubCompanyID As String = "SubCompanyID"
	Public Const ClientID As String = "ClientID"
	Public Const ClientName As String = "ClientName"
	Public Const StoreRoomName As String = "StoreRoomName"
	Public Const SubCompany As String = "SubCompany"
	
	''' <summary>
	''' Called on the class, it returns the same object name that both SelectString overloads
	''' hard-code, so renaming that object means editing all three.
	''' </summary>
	Public Overloads Shared Function ToString() As String
		Return "Oper_WholesaleOrderValidate_DetailDV"
	End Function 'ToString
	
	''' <summary>
	''' This selects every column and adds no filtering or ordering.
	''' </summary>
	Public Shared Function SelectString() As String
		Return "select * from Oper_WholesaleOrderValidate_DetailDV"
	End Function 'SelectString
	
	''' <summary>
	''' The colstring text is joined in unchanged, so SelectString(ProductID &amp; "," &amp;
	''' BarCode) gives "select ProductID,BarCode from Oper_WholesaleOrderValidate_DetailDV".
	''' </summary>
	Public Shared Function SelectString(colstring AS String) As String
		Return "select "+colstring+" from Oper_WholesaleOrderValidate_DetailDV"
	End Function 'SelectString
	
End Class 'WholesaleOrderValidate_DetailDV
End Namespace
