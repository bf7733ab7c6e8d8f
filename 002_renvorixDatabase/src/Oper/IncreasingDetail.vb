' Lists the column names of Oper_IncreasingDetail, with BillID first, and returns the SQL prefixes
' for this table as literal strings.
Namespace Oper
Public Class IncreasingDetail
    Public Const BillID As String = "BillID"
    Public Const id As String = "id"
    Public Const Quantity As String = "Quantity"
    Public Const Price0 As String = "Price0"
    Public Const [Money] As String = "Money"
    Public Const Discount As String = "Discount"
    Public Const Price As String = "Price"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const ProductID As String = "ProductID"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const SupplierID As String = "SupplierID"

    Public Shared Function SelectString() As String
        Return "select * from Oper_IncreasingDetail"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' Price & "," & Discount & "," & ActualMoney gives "select Price,Discount,ActualMoney from
        ' Oper_IncreasingDetail".
        Return "select " & colstring & " from Oper_IncreasingDetail"
    End Function

    Public Shared Function UpdateString() As String
        ' Appended assignments follow "set " directly, as in "Price=12 where id=5".
        Return "update Oper_IncreasingDetail set "
    End Function

    Public Shared Function DeleteString() As String
        ' Appending " where BillID=5" limits removal to rows with BillID 5.
        Return "delete from Oper_IncreasingDetail"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_IncreasingDetail"
    End Function
End Class
End Namespace
