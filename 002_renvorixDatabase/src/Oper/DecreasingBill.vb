' Holds the column names of Oper_DecreasingBill, and shared functions return its table name and
' its select, update and delete prefixes. Callers complete each statement with their own clauses.
Namespace Oper
Public Class DecreasingBill
    Public Const id As String = "id"
    Public Const BillCode As String = "BillCode"
    Public Const ClientID As String = "ClientID"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const [Date] As String = "Date"
    Public Const Quantity As String = "Quantity"
    Public Const [Money] As String = "Money"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const Auditing As String = "Auditing"
    Public Const BillType As String = "BillType"

    Public Shared Function SelectString() As String
        Return "select * from Oper_DecreasingBill"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' StoreRoomID & "," & Quantity gives "select StoreRoomID,Quantity from
        ' Oper_DecreasingBill".
        Return "select " & colstring & " from Oper_DecreasingBill"
    End Function

    Public Shared Function UpdateString() As String
        ' For example, UpdateString() & Auditing & "=1 where id=6" gives "update
        ' Oper_DecreasingBill set Auditing=1 where id=6".
        Return "update Oper_DecreasingBill set "
    End Function

    Public Shared Function DeleteString() As String
        ' No filter is included, so the caller's where clause decides which rows are removed.
        Return "delete from Oper_DecreasingBill"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_DecreasingBill"
    End Function
End Class
End Namespace
