' Lists the column names of Oper_AdjustDetail, with BillID first and separate Quantity and
' ToQuantity columns and separate From and To store room columns, and returns the SQL prefixes for
' this table.
Namespace Oper
Public Class AdjustDetail
    Public Const BillID As String = "BillID"
    Public Const id As String = "id"
    Public Const Price0 As String = "Price0"
    Public Const Money As String = "Money"
    Public Const Price As String = "Price"
    Public Const Discount As String = "Discount"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const ProductID As String = "ProductID"
    Public Const Quantity As String = "Quantity"
    Public Const ToQuantity As String = "ToQuantity"
    Public Const FromStoreRoomID As String = "FromStoreRoomID"
    Public Const ToStoreRoomID As String = "ToStoreRoomID"
    Public Const Depository As String = "Depository"


    Public Shared Function SelectString() As String
        Return "select * from Oper_AdjustDetail"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' ProductID & "," & Quantity & "," & ToQuantity gives "select
        ' ProductID,Quantity,ToQuantity from Oper_AdjustDetail".
        Return "select " & colstring & " from Oper_AdjustDetail"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Oper_AdjustDetail set "
    End Function

    Public Shared Function DeleteString() As String
        ' With nothing appended, every detail row is removed; adding " where BillID=3" limits it
        ' to rows whose BillID is 3.
        Return "delete from Oper_AdjustDetail"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_AdjustDetail"
    End Function
End Class
End Namespace
