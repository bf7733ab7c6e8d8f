' Column keys for Oper_IncreasingDetailDV: line prices and quantity, product descriptor and stock
' columns, and header columns from BillCode through BillType whose values equal those in
' IncreasingBillDV. ToString returns the object name and SelectString builds select text for it;
' nothing here holds state or touches a connection.
Namespace Oper
Public Class IncreasingDetailDV
    Public Const BillID As String = "BillID"
    Public Const id As String = "id"
    ''' <summary>
    ''' Quantity sits before the price keys here, unlike in the other detail classes; order has no
    ''' effect on the values.
    ''' </summary>
    Public Const Quantity As String = "Quantity"
    Public Const Price0 As String = "Price0"
    Public Const Money As String = "Money"
    Public Const Discount As String = "Discount"
    Public Const Price As String = "Price"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const ProductID As String = "ProductID"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const SupplierID As String = "SupplierID"
    Public Const BarCode As String = "BarCode"
    Public Const Name As String = "Name"
    Public Const AnotherName As String = "AnotherName"
    Public Const Author As String = "Author"
    Public Const Subject As String = "Subject"
    Public Const PublishingCompany As String = "PublishingCompany"
    Public Const SizeFormat As String = "SizeFormat"
    Public Const Revision As String = "Revision"
    Public Const NameSpell As String = "NameSpell"
    ''' <summary>
    ''' Only GroupPath1 to GroupPath3 appear, with no GroupID keys, unlike AdjustDetailDV and
    ''' DecreasingDetailDV.
    ''' </summary>
    Public Const GroupPath1 As String = "GroupPath1"
    Public Const GroupPath2 As String = "GroupPath2"
    Public Const GroupPath3 As String = "GroupPath3"
    Public Const KeyColor As String = "KeyColor"
    Public Const AveragePurchasePrice As String = "AveragePurchasePrice"
    Public Const TotalStockQuantity As String = "TotalStockQuantity"
    Public Const AllSupplierID As String = "AllSupplierID"
    Public Const LastSupplierID As String = "LastSupplierID"
    Public Const LastSupplierName As String = "LastSupplierName"
    ''' <summary>
    ''' StockQuantity, StockMoney and StockActualMoney are separate from TotalStockQuantity above;
    ''' the class relates none of them.
    ''' </summary>
    Public Const StockQuantity As String = "StockQuantity"
    Public Const StockMoney As String = "StockMoney"
    Public Const StockActualMoney As String = "StockActualMoney"
    Public Const BillCode As String = "BillCode"
    Public Const BillSN As String = "BillSN"
    Public Const [Date] As String = "Date"
    Public Const Recorder As String = "Recorder"
    Public Const SupplierName As String = "SupplierName"
    Public Const SupplierCode As String = "SupplierCode"
    Public Const SubCompany As String = "SubCompany"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const StoreRoomName As String = "StoreRoomName"
    Public Const BillType As String = "BillType"
    ''' <summary>
    ''' SortIndex is only a key; SelectString adds no order by.
    ''' </summary>
    Public Const SortIndex As String = "SortIndex"
    ''' <summary>
    ''' Same object name as in both SelectString overloads, so change all three together.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Oper_IncreasingDetailDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Oper_IncreasingDetailDV"
    End Function
    Public Shared Function SelectString(ByVal colstring As String) As String
        ' For example, "BarCode,Quantity,ActualMoney" yields "select BarCode,Quantity,ActualMoney
        ' from Oper_IncreasingDetailDV", while an empty string leaves no column list.
        Return "select " + colstring + " from Oper_IncreasingDetailDV"
    End Function
End Class
End Namespace
