' Names the 19 columns of Oper_InDetail and returns the SQL prefixes for that table. OrderID,
' OrderBillID and OrderDetailID are distinct columns, so queries must pick the one they need by
' its exact name.
Namespace Oper
Public Class InDetail

    Public Const BillID As String = "BillID"
    Public Const id As String = "id"
    Public Const Quantity As String = "Quantity"
    Public Const Price0 As String = "Price0"
    Public Const [Money] As String = "Money"
    Public Const Price As String = "Price"
    Public Const Discount As String = "Discount"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const ProductID As String = "ProductID"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const SupplierID As String = "SupplierID"
    Public Const ReturnDate As String = "ReturnDate"
    Public Const ReturnScale As String = "ReturnScale"
    Public Const OrderID As String = "OrderID" '进货订单子项ID
    Public Const SupplierProductID As String = "SupplierProductID"
    Public Const Depository As String = "Depository"
    Public Const OrderBillID As String = "OrderBillID" '进货订单主单ID
    Public Const OrderDetailID As String = "OrderDetailID"
    Public Const DetailRemark As String = "DetailRemark"
    ''' <summary>
    ''' Returns every column; a filter appended later needs a leading space.
    ''' </summary>
    Public Shared Function SelectString() As String
        Return "select * from Oper_InDetail"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' Price0 & "," & Price & "," & Discount gives "select Price0,Price,Discount from
        ' Oper_InDetail".
        Return "select " & colstring & " from Oper_InDetail"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Oper_InDetail set "
    End Function

    Public Shared Function DeleteString() As String
        ' On its own, this deletes every row of Oper_InDetail; appending " where BillID=5" limits
        ' the delete to rows with that BillID.
        Return "delete from Oper_InDetail"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_InDetail"
    End Function
End Class
End Namespace
