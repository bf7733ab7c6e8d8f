' Column names for Oper_TakeStock_DetailDV and Shared builders of select text for it. A row
' carries BillID, Quantity, SysQuantity and the Increasing and Decreasing quantity and money
' columns, then the store room and supplier. After those come the product and stock columns and
' fields also found on TakeStock_BillDV such as BillCode, KeyName and Recorder. Constant values
' equal their identifiers.
Namespace Oper
Public Class TakeStock_DetailDV
		''' <summary>
		''' BillID is declared before id here, unlike most classes in this namespace; the order of
		''' constant declarations has no effect, since each value is used by name.
		''' </summary>
		Public Const BillID As String = "BillID"
		Public Const id As String = "id"
		Public Const Quantity As String = "Quantity"
		Public Const IncreasingQuantity As String = "IncreasingQuantity"
		Public Const DecreasingQuantity As String = "DecreasingQuantity"
		''' <summary>
		''' SysQuantity, Quantity and StockQuantity are three distinct columns of this object.
		''' </summary>
		Public Const SysQuantity As String = "SysQuantity"
		Public Const ProductID As String = "ProductID"
		Public Const StoreRoomID As String = "StoreRoomID"
		Public Const SupplierID As String = "SupplierID"
		Public Const Depository As String = "Depository"
		Public Const IncreasingMoney As String = "IncreasingMoney"
		Public Const IncreasingActualMoney As String = "IncreasingActualMoney"
		Public Const DecreasingMoney As String = "DecreasingMoney"
		Public Const DecreasingActualMoney As String = "DecreasingActualMoney"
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
		''' <summary>
		''' oldDepository and ypd are kept exactly as written, lower-case start included, since the
		''' value is the column text used for lookups.
		''' </summary>
		Public Const oldDepository As String = "oldDepository"
		Public Const ypd As String = "ypd"
		Public Const StockQuantity As String = "StockQuantity"
		Public Const StockMoney As String = "StockMoney"
		Public Const StockActualMoney As String = "StockActualMoney"
		Public Const SupplierName As String = "SupplierName"
		Public Const BillCode As String = "BillCode"
		Public Const BillSN As String = "BillSN"
		Public Const [Date] As String = "Date"
		Public Const Recorder As String = "Recorder"
		Public Const SubCompanyID As String = "SubCompanyID"
		Public Const KeyName As String = "KeyName"
		Public Const StoreRoomName As String = "StoreRoomName"
		Public Const SubCompany As String = "SubCompany"
		Public Const SortIndex As String = "SortIndex"

	Public Overloads Shared Function ToString() As String
		Return "Oper_TakeStock_DetailDV"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_TakeStock_DetailDV"
	End Function
	''' <summary>
	''' The returned text has no where or order by clause, so filtering by BillID or ordering by
	''' SortIndex has to be added by the caller.
	''' </summary>
	Public Overloads Shared Function SelectString(colstring As String) As String
		Return "select " + colstring + " from Oper_TakeStock_DetailDV"
	End Function
End Class
End Namespace
