' Holds the column names of Oper_ProductClipboardDV and returns select text for that object.
' Besides the product descriptive columns it has ProductID, Quantity, GroupID, CreatorID,
' CreatTime and KeyName, plus Creator and GroupPath. Its stock columns are StockQuantity,
' StockMoney and StockActualMoney, not the Total-prefixed names of the pending-detail classes. The
' methods are Shared and only build strings.
Namespace Oper
Public Class ProductClipboardDV
		Public Const id As String = "id"
		Public Const ProductID As String = "ProductID"
		Public Const Quantity As String = "Quantity"
		Public Const GroupID As String = "GroupID"
		Public Const CreatorID As String = "CreatorID"
		''' <summary>
		''' Lookups by name use exactly this text, spelled CreatTime, so the value must stay
		''' identical to the column name it is matched against.
		''' </summary>
		Public Const CreatTime As String = "CreatTime"
		Public Const KeyName As String = "KeyName"
		Public Const Remark As String = "Remark"
		Public Const BarCode As String = "BarCode"
		Public Const CustomCode As String = "CustomCode"
		Public Const Name As String = "Name"
		Public Const AnotherName As String = "AnotherName"
		Public Const Price0 As String = "Price0"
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
		Public Const StockQuantity As String = "StockQuantity"
		Public Const StockMoney As String = "StockMoney"
		Public Const StockActualMoney As String = "StockActualMoney"
		Public Const GroupPath1 As String = "GroupPath1"
		Public Const GroupPath2 As String = "GroupPath2"
		Public Const GroupPath3 As String = "GroupPath3"
		Public Const KeyColor As String = "KeyColor"
		Public Const State As String = "State"
		Public Const SupplierCount As String = "SupplierCount"
		Public Const ValidPeriod As String = "ValidPeriod"
		Public Const PublishingDate As String = "PublishingDate"
		Public Const Creator As String = "Creator"
		''' <summary>
		''' GroupPath has no number, unlike GroupPath1 to GroupPath3 above; all four are separate
		''' columns.
		''' </summary>
		Public Const GroupPath As String = "GroupPath"

	Public Overloads Shared Function ToString() As String
		Return "Oper_ProductClipboardDV"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_ProductClipboardDV"
	End Function
	''' <summary>
	''' SelectString(Name + "," + Price0) returns "select Name,Price0 from Oper_ProductClipboardDV";
	''' colstring is copied unchanged.
	''' </summary>
	Public Overloads Shared Function SelectString(colstring As String) As String
		Return "select " + colstring + " from Oper_ProductClipboardDV"
	End Function
End Class
End Namespace
