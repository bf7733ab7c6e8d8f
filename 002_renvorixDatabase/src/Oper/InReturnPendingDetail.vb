' Holds the column names of Oper_InReturnPendingDetail, including ReturnBillID, and returns the
' SQL prefixes for that table. None of its members keeps state.
Namespace Oper
Public Class InReturnPendingDetail
    Public Const id As String = "id"
    Public Const [Date] As String = "Date"
    Public Const Quantity As String = "Quantity"
    Public Const ProductID As String = "ProductID"
    Public Const SupplierID As String = "SupplierID"
    Public Const ReturnBillID As String = "ReturnBillID"
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"

    Public Shared Function SelectString() As String
        Return "select * from Oper_InReturnPendingDetail"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' SupplierID & "," & ReturnBillID gives "select SupplierID,ReturnBillID from
        ' Oper_InReturnPendingDetail".
        Return "select " & colstring & " from Oper_InReturnPendingDetail"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Oper_InReturnPendingDetail set "
    End Function

    Public Shared Function DeleteString() As String
        ' Adding " where ReturnBillID=7" removes only rows whose ReturnBillID is 7; with nothing
        ' added, all rows are removed.
        Return "delete from Oper_InReturnPendingDetail"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_InReturnPendingDetail"
    End Function
End Class
End Namespace
