' Column keys for Oper_DecreasingDetailDV, combining line columns, product descriptor and stock
' columns, and header columns from BillCode through SubCompany whose values equal those in
' DecreasingBillDV. Unlike AdjustDetailDV it has no Price or Discount keys but adds SupplierID and
' SupplierCount. ToString and both SelectString overloads use the literal Oper_DecreasingDetailDV.
Namespace Oper
Public Class DecreasingDetailDV
    ''' <summary>
    ''' BillID and id are distinct keys; Visual Basic ignores case in identifiers, so no second
    ''' constant spelled ID could be added.
    ''' </summary>
    Public Const BillID As String = "BillID"
    Public Const id As String = "id"
    Public Const Price0 As String = "Price0"
    Public Const Money As String = "Money"
    Public Const ProductID As String = "ProductID"
    Public Const Quantity As String = "Quantity"
    Public Const StoreRoomID As String = "StoreRoomID"
    ''' <summary>
    ''' SupplierID is a single key, while AllSupplierID, LastSupplierID and SupplierCount are
    ''' separate columns; the class does not relate them.
    ''' </summary>
    Public Const SupplierID As String = "SupplierID"
    Public Const ActualMoney As String = "ActualMoney"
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
    ''' <summary>
    ''' The keys are numbered, so "GroupPath" &amp; 2 equals GroupPath2 and code that builds the
    ''' name gets the same string.
    ''' </summary>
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
    Public Const StockQuantity As String = "StockQuantity"
    Public Const StockMoney As String = "StockMoney"
    Public Const StockActualMoney As String = "StockActualMoney"
    ''' <summary>
    ''' From BillCode on, the keys repeat DecreasingBillDV's header columns with the same values.
    ''' </summary>
    Public Const BillCode As String = "BillCode"
    Public Const BillSN As String = "BillSN"
    Public Const ClientID As String = "ClientID"
    Public Const [Date] As String = "Date"
    Public Const Recorder As String = "Recorder"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const BillType As String = "BillType"
    Public Const ClientName As String = "ClientName"
    Public Const StoreRoomName As String = "StoreRoomName"
    Public Const SubCompany As String = "SubCompany"
    ''' <summary>
    ''' SortIndex is only a column key; SelectString adds no order by, so any ordering must go into
    ''' the caller's SQL.
    ''' </summary>
    Public Const SortIndex As String = "SortIndex"
    Public Shared Shadows Function ToString() As String
        Return "Oper_DecreasingDetailDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Oper_DecreasingDetailDV"
    End Function
    ''' <summary>
    ''' colstring is pasted between "select " and " from ", so build it from these constants joined
    ''' by commas.
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Oper_DecreasingDetailDV"
    End Function
End Class
End Namespace
