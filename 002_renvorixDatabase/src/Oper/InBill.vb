' Describes the Oper_InBill table through 21 column-name constants and five shared functions that
' return its name or the start of a select, update or delete statement. Callers append column
' lists, assignments or where clauses to finish the SQL. No state is shared between calls.
Namespace Oper
Public Class InBill
    Public Const id As String = "id"
    Public Const BillCode As String = "BillCode"
    Public Const OrderID As String = "OrderID"
    Public Const SupplierID As String = "SupplierID"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const [Date] As String = "Date"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const Quantity As String = "Quantity"
    Public Const Money As String = "Money"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const OtherMoney As String = "OtherMoney"
    Public Const DealMoney As String = "DealMoney"
    Public Const Returns As String = "Returns"
    Public Const Auditing As String = "Auditing"
    Public Const SupplierBillCode As String = "SupplierBillCode"
    Public Const PriceMode As String = "PriceMode"
    Public Const PaymentMode As String = "PaymentMode"
    Public Const DuiZhang As String = "DuiZhang"
    Public Const TuiRu As String = "TuiRu"

    Public Shared Function SelectString() As String
        Return "select * from Oper_InBill"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' Money & "," & ActualMoney & "," & OtherMoney gives "select Money,ActualMoney,OtherMoney
        ' from Oper_InBill".
        Return "select " & colstring & " from Oper_InBill"
    End Function

    Public Shared Function UpdateString() As String
        ' UpdateString() & DuiZhang & "=1 where id=8" gives "update Oper_InBill set DuiZhang=1
        ' where id=8".
        Return "update Oper_InBill set "
    End Function

    Public Shared Function DeleteString() As String
        Return "delete from Oper_InBill"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_InBill"
    End Function
End Class
End Namespace
