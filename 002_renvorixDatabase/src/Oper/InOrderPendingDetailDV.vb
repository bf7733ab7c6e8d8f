' Gives the columns of Oper_InOrderPendingDetailDV as constants and builds select text for it.
' Each constant's value matches its identifier, so a caller can read fields from result rows or
' put together a column list for SelectString without typing names as literals. All three methods
' are Shared, need no instance and only return strings; running the query is left to the caller.
Namespace Oper
Public Class InOrderPendingDetailDV
		Public Const id As String = "id"
		''' <summary>
		''' Date is a Visual Basic keyword, so the identifier needs brackets; the column name it
		''' holds is plain Date.
		''' </summary>
		Public Const [Date] As String = "Date"
		Public Const Quantity As String = "Quantity"
		Public Const ProductID As String = "ProductID"
		Public Const SupplierID As String = "SupplierID"
		Public Const SaleOrderID As String = "SaleOrderID"
		Public Const SaleOrderClientID As String = "SaleOrderClientID"
		Public Const GroupID As String = "GroupID"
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
		Public Const ClientName As String = "ClientName"

	''' <summary>
	''' Being Shared and marked Overloads, this returns the object name when called on the type; it
	''' does not override the instance ToString inherited from Object.
	''' </summary>
	Public Overloads Shared Function ToString() As String
		Return "Oper_InOrderPendingDetailDV"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_InOrderPendingDetailDV"
	End Function
	''' <summary>
	''' colstring goes in verbatim, so SelectString(Quantity + "," + ProductID) yields "select
	''' Quantity,ProductID from Oper_InOrderPendingDetailDV"; an empty or Nothing value leaves
	''' "select  from …" with no column list.
	''' </summary>
	Public Overloads Shared Function SelectString(colstring As String) As String
		Return "select " + colstring + " from Oper_InOrderPendingDetailDV"
	End Function
End Class
End Namespace
