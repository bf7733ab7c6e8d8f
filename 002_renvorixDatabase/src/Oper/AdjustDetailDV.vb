' Column keys for Oper_AdjustDetailDV, combining line columns (prices, quantities, store rooms),
' product descriptor and stock-total columns, and bill header columns under the names AdjustBillDV
' uses. Because the values match, a key such as BillCode or FromStoreRoomName names the same
' column string whether it comes from this class or from AdjustBillDV. SelectString builds queries
' on the object and ToString returns its name.
Namespace Oper
Public Class AdjustDetailDV
    ''' <summary>
    ''' BillID comes before id here; constant order changes neither the compiled values nor the
    ''' column order of select *.
    ''' </summary>
    Public Const BillID As String = "BillID"
    Public Const id As String = "id"
    Public Const Price0 As String = "Price0"
    Public Const Money As String = "Money"
    Public Const Price As String = "Price"
    Public Const Discount As String = "Discount"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const ProductID As String = "ProductID"
    Public Const Quantity As String = "Quantity"
    ''' <summary>
    ''' Quantity and ToQuantity, like StockQuantity and ToStockQuantity further down, are separate
    ''' keys; using one in place of the other compiles fine and reads the wrong column, since every
    ''' value is an ordinary string.
    ''' </summary>
    Public Const ToQuantity As String = "ToQuantity"
    Public Const FromStoreRoomID As String = "FromStoreRoomID"
    Public Const ToStoreRoomID As String = "ToStoreRoomID"
    Public Const Depository As String = "Depository"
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
    ''' The three GroupID/GroupPath pairs are numbered keys; building "GroupID" &amp; n in a loop
    ''' yields the same strings as these constants.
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
    Public Const StockQuantity As String = "StockQuantity"
    Public Const StockMoney As String = "StockMoney"
    Public Const StockActualMoney As String = "StockActualMoney"
    Public Const ToStockQuantity As String = "ToStockQuantity"
    ''' <summary>
    ''' From here on, the keys repeat AdjustBillDV's header columns with identical values.
    ''' </summary>
    Public Const BillCode As String = "BillCode"
    Public Const BillSN As String = "BillSN"
    Public Const FromDate As String = "FromDate"
    Public Const FromRecorder As String = "FromRecorder"
    Public Const FromSubCompanyID As String = "FromSubCompanyID"
    Public Const ToSubCompanyID As String = "ToSubCompanyID"
    Public Const ToDate As String = "ToDate"
    Public Const ToRecorder As String = "ToRecorder"
    Public Const FromStoreRoomName As String = "FromStoreRoomName"
    Public Const ToStoreRoomName As String = "ToStoreRoomName"
    Public Const FromSubCompany As String = "FromSubCompany"
    Public Const ToSubCompany As String = "ToSubCompany"
    Public Const SortIndex As String = "SortIndex"
    ''' <summary>
    ''' Shadows the inherited name with a Shared function, so call it on the class; through an
    ''' Object reference the runtime ToString returns the type name, not "Oper_AdjustDetailDV".
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Oper_AdjustDetailDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Oper_AdjustDetailDV"
    End Function
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Oper_AdjustDetailDV"
    End Function
End Class
End Namespace
