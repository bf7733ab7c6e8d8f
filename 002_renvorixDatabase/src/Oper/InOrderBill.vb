' Names the columns of Oper_InOrderBill, State among them, and returns the SQL prefixes for that
' table as fixed strings.
Namespace Oper
Public Class InOrderBill
    Public Const id As String = "id"
    Public Const BillCode As String = "BillCode"
    Public Const SupplierID As String = "SupplierID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const [Date] As String = "Date"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const Quantity As String = "Quantity"
    Public Const Money As String = "Money"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const State As String = "State"

    Public Shared Function SelectString() As String
        Return "select * from Oper_InOrderBill"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' BillCode & "," & State gives "select BillCode,State from Oper_InOrderBill".
        Return "select " & colstring & " from Oper_InOrderBill"
    End Function

    Public Shared Function UpdateString() As String
        ' UpdateString() & State & "=2 where id=4" gives "update Oper_InOrderBill set State=2
        ' where id=4".
        Return "update Oper_InOrderBill set "
    End Function

    Public Shared Function DeleteString() As String
        ' Deletes all rows unless the caller adds a where clause.
        Return "delete from Oper_InOrderBill"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_InOrderBill"
    End Function
End Class
End Namespace
