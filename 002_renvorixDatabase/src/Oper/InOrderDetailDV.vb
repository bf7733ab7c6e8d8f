' Column keys for Oper_InOrderDetailDV: line columns with Price0, Price, Discount and a PendingID,
' product descriptor and stock-total columns, and header columns from BillCode through
' SupplierCode plus SubCompany whose values equal those in InOrderBillDV. It also carries
' ProductState apart from State, and a LastOrderDate. ToString and SelectString name the object.
Namespace Oper
Public Class InOrderDetailDV
    Public Const BillID As String = "BillID"
    Public Const id As String = "id"
    Public Const Price0 As String = "Price0"
    Public Const Money As String = "Money"
    Public Const Price As String = "Price"
    Public Const Discount As String = "Discount"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const ProductID As String = "ProductID"
    Public Const Quantity As String = "Quantity"
    Public Const PendingID As String = "PendingID"
    Public Const Remark As String = "Remark"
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
    ''' <summary>
    ''' State and ProductState are different keys; State here holds the string "State", the same
    ''' value InOrderBillDV.State has, so the two classes' State keys cannot be told apart by value.
    ''' </summary>
    Public Const State As String = "State"
    Public Const SupplierCount As String = "SupplierCount"
    Public Const CreatTime As String = "CreatTime"
    ''' <summary>
    ''' PublishingDate comes before ValidPeriod here but after it in InDetailDV; constant order is
    ''' irrelevant and only the values matter.
    ''' </summary>
    Public Const PublishingDate As String = "PublishingDate"
    Public Const ValidPeriod As String = "ValidPeriod"
    ''' <summary>
    ''' From BillCode through SupplierCode the values repeat InOrderBillDV's header keys.
    ''' </summary>
    Public Const BillCode As String = "BillCode"
    Public Const BillSN As String = "BillSN"
    Public Const [Date] As String = "Date"
    Public Const Recorder As String = "Recorder"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const SupplierID As String = "SupplierID"
    Public Const SupplierName As String = "SupplierName"
    Public Const SupplierCode As String = "SupplierCode"
    Public Const ProductState As String = "ProductState"
    Public Const SubCompany As String = "SubCompany"
    Public Const LastOrderDate As String = "LastOrderDate"
    ''' <summary>
    ''' SortIndex only names a column; any ordering must be added to the returned select text.
    ''' </summary>
    Public Const SortIndex As String = "SortIndex"
    ''' <summary>
    ''' Returns the name that is also embedded in both SelectString results.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Oper_InOrderDetailDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Oper_InOrderDetailDV"
    End Function
    ''' <summary>
    ''' The caller's text sits between "select " and " from Oper_InOrderDetailDV" with no checking;
    ''' for example, "BarCode,Quantity,Price" selects those three columns.
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Oper_InOrderDetailDV"
    End Function
End Class
End Namespace
