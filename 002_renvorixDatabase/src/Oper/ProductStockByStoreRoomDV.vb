' Provides the column names of Oper_ProductStockByStoreRoomDV and select text over it. Columns
' pair ProductID with StoreRoomID, then name StockQuantity, Depository, MinStock and MaxStock,
' retail and wholesale price and discount, and the TakeStock fields. After that come the product
' descriptive and total-stock columns, and at the end StoreRoomName, SubCompany and SubCompanyID.
' Constants equal their identifiers; the Shared methods build strings only.
Namespace Oper
Public Class ProductStockByStoreRoomDV
		Public Const id As String = "id"
		Public Const ProductID As String = "ProductID"
		Public Const StoreRoomID As String = "StoreRoomID"
		''' <summary>
		''' StockQuantity and TotalStockQuantity are both columns of this object, so the two
		''' constants are not interchangeable; the same holds for StockMoney versus TotalStockMoney
		''' further down.
		''' </summary>
		Public Const StockQuantity As String = "StockQuantity"
		Public Const Depository As String = "Depository"
		Public Const MinStock As String = "MinStock"
		Public Const MaxStock As String = "MaxStock"
		Public Const RetailDiscount As String = "RetailDiscount"
		Public Const RetailPrice As String = "RetailPrice"
		Public Const WholesaleDiscount As String = "WholesaleDiscount"
		Public Const WholesalePrice As String = "WholesalePrice"
		Public Const TakeStockKeyName As String = "TakeStockKeyName"
		Public Const TakeStockDate As String = "TakeStockDate"
		Public Const TakeStockQuantity As String = "TakeStockQuantity"
		Public Const BarCode As String = "BarCode"
		Public Const CustomCode As String = "CustomCode"
		Public Const Name As String = "Name"
		Public Const AnotherName As String = "AnotherName"
		Public Const Subject As String = "Subject"
		Public Const Price0 As String = "Price0"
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
		''' <summary>
		''' GroupID1 to GroupID3 each come just before their GroupPath counterpart, giving three id
		''' and path pairs, whereas the pending-detail and clipboard classes name only the numbered
		''' paths.
		''' </summary>
		Public Const GroupID1 As String = "GroupID1"
		Public Const GroupPath1 As String = "GroupPath1"
		Public Const GroupID2 As String = "GroupID2"
		Public Const GroupPath2 As String = "GroupPath2"
		Public Const GroupID3 As String = "GroupID3"
		Public Const GroupPath3 As String = "GroupPath3"
		Public Const KeyColor As String = "KeyColor"
		Public Const State As String = "State"
		Public Const CreatTime As String = "CreatTime"
		Public Const ValidPeriod As String = "ValidPeriod"
		Public Const StockMoney As String = "StockMoney"
		Public Const StockActualMoney As String = "StockActualMoney"
		Public Const StoreRoomName As String = "StoreRoomName"
		Public Const SubCompany As String = "SubCompany"
		Public Const SubCompanyID As String = "SubCompanyID"

	Public Overloads Shared Function ToString() As String
		Return "Oper_ProductStockByStoreRoomDV"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_ProductStockByStoreRoomDV"
	End Function
	''' <summary>
	''' With colstring set to StoreRoomName + "," + StockQuantity the result is "select
	''' StoreRoomName,StockQuantity from Oper_ProductStockByStoreRoomDV"; nothing is added for
	''' filtering.
	''' </summary>
	Public Overloads Shared Function SelectString(colstring As String) As String
		Return "select " + colstring + " from Oper_ProductStockByStoreRoomDV"
	End Function
End Class
End Namespace
