' Holds the column names of Oper_InErrorBill and its select, update and delete prefixes and table
' name. Each function returns a literal and touches no database.
Namespace Oper
Public Class InErrorBill
    Public Const id As String = "id"
    Public Const BillCode As String = "BillCode"
    Public Const SupplierID As String = "SupplierID"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const [Date] As String = "Date"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const Quantity As String = "Quantity"
    Public Const Money As String = "Money"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const Auditing As String = "Auditing"

    Public Shared Function SelectString() As String
        Return "select * from Oper_InErrorBill"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' SupplierID & "," & ActualMoney gives "select SupplierID,ActualMoney from
        ' Oper_InErrorBill".
        Return "select " & colstring & " from Oper_InErrorBill"
    End Function

    Public Shared Function UpdateString() As String
        ' Appending Auditing & "=1 where id=2" gives "update Oper_InErrorBill set Auditing=1 where
        ' id=2".
        Return "update Oper_InErrorBill set "
    End Function

    Public Shared Function DeleteString() As String
        ' Matches all rows unless a where clause is added.
        Return "delete from Oper_InErrorBill"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_InErrorBill"
    End Function
End Class
End Namespace
