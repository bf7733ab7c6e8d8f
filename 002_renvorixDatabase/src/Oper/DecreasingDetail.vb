' Gives the column names of Oper_DecreasingDetail, with BillID first, and the SQL prefixes for
' that table, all as constant strings.
Namespace Oper
Public Class DecreasingDetail
    Public Const BillID As String = "BillID"
    Public Const id As String = "id"
    Public Const Price0 As String = "Price0"
    Public Const [Money] As String = "Money"
    Public Const ProductID As String = "ProductID"
    Public Const Quantity As String = "Quantity"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const SupplierID As String = "SupplierID"

    Public Shared Function SelectString() As String
        Return "select * from Oper_DecreasingDetail"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' ProductID & "," & Price0 gives "select ProductID,Price0 from Oper_DecreasingDetail".
        Return "select " & colstring & " from Oper_DecreasingDetail"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Oper_DecreasingDetail set "
    End Function

    Public Shared Function DeleteString() As String
        ' Appending " where BillID=3" removes only rows with BillID 3; on its own, the statement
        ' removes them all.
        Return "delete from Oper_DecreasingDetail"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_DecreasingDetail"
    End Function
End Class
End Namespace
