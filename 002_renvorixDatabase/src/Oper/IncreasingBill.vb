' Names the columns of Oper_IncreasingBill and returns its bare table name and its select, update
' and delete prefixes. Callers concatenate their own clauses onto these strings.
Namespace Oper
Public Class IncreasingBill
    Public Const id As String = "id"
    Public Const BillCode As String = "BillCode"
    Public Const SupplierID As String = "SupplierID"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const [Date] As String = "Date"
    Public Const Quantity As String = "Quantity"
    Public Const [Money] As String = "Money"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const Auditing As String = "Auditing"
    Public Const BillType As String = "BillType"

    Public Shared Function SelectString() As String
        Return "select * from Oper_IncreasingBill"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' Quantity & "," & ActualMoney gives "select Quantity,ActualMoney from
        ' Oper_IncreasingBill".
        Return "select " & colstring & " from Oper_IncreasingBill"
    End Function

    Public Shared Function UpdateString() As String
        ' UpdateString() & BillType & "=1 where id=3" gives "update Oper_IncreasingBill set
        ' BillType=1 where id=3".
        Return "update Oper_IncreasingBill set "
    End Function

    Public Shared Function DeleteString() As String
        ' No where clause is included, so every row is targeted until one is appended.
        Return "delete from Oper_IncreasingBill"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_IncreasingBill"
    End Function
End Class
End Namespace
