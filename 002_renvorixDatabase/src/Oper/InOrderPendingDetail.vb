' Gives the column names of Oper_InOrderPendingDetail, including SaleOrderID and
' SaleOrderClientID, and shared functions that return the table name and SQL prefixes for it.
Namespace Oper
Public Class InOrderPendingDetail
    Public Const id As String = "id"
    Public Const [Date] As String = "Date"
    Public Const Quantity As String = "Quantity"
    Public Const ProductID As String = "ProductID"
    Public Const SupplierID As String = "SupplierID"
    Public Const SaleOrderID As String = "SaleOrderID"
    Public Const SaleOrderClientID As String = "SaleOrderClientID"
    Public Const GroupID As String = "GroupID"
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"

    ''' <summary>
    ''' Selects all columns; any appended where clause must start with a space.
    ''' </summary>
    Public Shared Function SelectString() As String
        Return "select * from Oper_InOrderPendingDetail"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' ProductID & "," & Quantity gives "select ProductID,Quantity from
        ' Oper_InOrderPendingDetail".
        Return "select " & colstring & " from Oper_InOrderPendingDetail"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Oper_InOrderPendingDetail set "
    End Function

    Public Shared Function DeleteString() As String
        ' Removes every row unless a filter is appended.
        Return "delete from Oper_InOrderPendingDetail"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_InOrderPendingDetail"
    End Function
End Class
End Namespace
