' Column keys for Oper_InDetailDV, combining line columns (prices, quantity, discount), order
' references (OrderID, OrderBillID, OrderDetailID), product descriptor and stock columns, and
' header columns from BillCode through SubCompany whose values equal those in InBillDV. The class
' holds no state: ToString returns the object name and the SelectString overloads return select
' text for the same object.
Namespace Oper
Public Class InDetailDV
    Public Const BillID As String = "BillID"
    Public Const id As String = "id"
    Public Const Price0 As String = "Price0"
    Public Const Money As String = "Money"
    Public Const Price As String = "Price"
    Public Const Discount As String = "Discount"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const ProductID As String = "ProductID"
    Public Const Quantity As String = "Quantity"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const SupplierID As String = "SupplierID"
    Public Const ReturnDate As String = "ReturnDate"
    Public Const ReturnScale As String = "ReturnScale"
    ''' <summary>
    ''' OrderID, OrderBillID and OrderDetailID are three distinct keys; reading one in place of
    ''' another gives no compile error, since all are strings.
    ''' </summary>
    Public Const OrderID As String = "OrderID"
    Public Const SupplierProductID As String = "SupplierProductID"
    ''' <summary>
    ''' Depository and oldDepository further down differ in more than case, so both can exist;
    ''' Visual Basic would reject two constants that differ only by case.
    ''' </summary>
    Public Const Depository As String = "Depository"
    Public Const OrderBillID As String = "OrderBillID"
    Public Const OrderDetailID As String = "OrderDetailID"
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
    Public Const PublishingDate As String = "PublishingDate"
    Public Const ZBCS As String = "ZBCS"
    ''' <summary>
    ''' StockQuantity, StockMoney and StockActualMoney are separate keys from the TotalStock columns
    ''' above; the class does not relate them.
    ''' </summary>
    Public Const StockQuantity As String = "StockQuantity"
    Public Const StockMoney As String = "StockMoney"
    Public Const StockActualMoney As String = "StockActualMoney"
    Public Const BCS As String = "BCS"
    Public Const oldDepository As String = "oldDepository"
    ''' <summary>
    ''' From BillCode through SubCompany the keys repeat InBillDV's header columns, value for value.
    ''' </summary>
    Public Const BillCode As String = "BillCode"
    Public Const BillSN As String = "BillSN"
    Public Const [Date] As String = "Date"
    Public Const Recorder As String = "Recorder"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const Returns As String = "Returns"
    Public Const TuiRu As String = "TuiRu"
    Public Const SupplierBillCode As String = "SupplierBillCode"
    Public Const SupplierName As String = "SupplierName"
    Public Const SupplierCode As String = "SupplierCode"
    Public Const StoreRoomName As String = "StoreRoomName"
    Public Const SubCompany As String = "SubCompany"
    ''' <summary>
    ''' SelectString adds no order by, so ordering by SortIndex must be added to the text it
    ''' returns.
    ''' </summary>
    Public Const SortIndex As String = "SortIndex"
    ''' <summary>
    ''' Shared and Shadows: InDetailDV.ToString() gives "Oper_InDetailDV", but an instance used as
    ''' Object reports its type name.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Oper_InDetailDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Oper_InDetailDV"
    End Function
    ''' <summary>
    ''' For example, passing BarCode &amp; "," &amp; Quantity yields "select BarCode,Quantity from
    ''' Oper_InDetailDV".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Oper_InDetailDV"
    End Function
End Class
End Namespace
