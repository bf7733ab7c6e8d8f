' Names the columns of Oper_CashbackPromotion, including MinMoney, MaxMoney and CashbackMoney, and
' gives the SQL prefixes for this table. The class stores nothing between calls.
Namespace Oper

Public Class CashbackPromotion
    Public Const id As String = "id"
    Public Const Name As String = "Name"
    Public Const TimeType As String = "TimeType"
    Public Const TimeContent As String = "TimeContent"
    Public Const BeginDate As String = "BeginDate"
    Public Const EndDate As String = "EndDate"
    Public Const MinMoney As String = "MinMoney"
    Public Const MaxMoney As String = "MaxMoney"
    Public Const CashbackMoney As String = "CashbackMoney"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"

    Public Shared Function SelectString() As String
        Return "select * from Oper_CashbackPromotion"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' MinMoney & "," & MaxMoney & "," & CashbackMoney gives "select
        ' MinMoney,MaxMoney,CashbackMoney from Oper_CashbackPromotion".
        Return "select " & colstring & " from Oper_CashbackPromotion"
    End Function

    Public Shared Function UpdateString() As String
        ' Since the prefix ends in "set ", assignments such as "MaxMoney=500 where id=2" are
        ' appended as they are.
        Return "update Oper_CashbackPromotion set "
    End Function

    Public Shared Function DeleteString() As String
        Return "delete from Oper_CashbackPromotion"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_CashbackPromotion"
    End Function

End Class
End Namespace
