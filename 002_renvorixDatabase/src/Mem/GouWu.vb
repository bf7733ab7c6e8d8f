' Lists the column names of Mem_GouWu, which include money, state and time columns, and supplies
' the SQL prefixes for that table. The constants and functions are independent and can be used in
' any order.
Namespace Mem
Public Class GouWu
    Public Const id As String = "id"
    Public Const CardCode As String = "CardCode"
    Public Const [Date] As String = "Date"
    Public Const [Money] As String = "Money"
    Public Const ValidPeriod As String = "ValidPeriod"
    Public Const PassWord As String = "PassWord"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const AccountID As String = "AccountID"
    Public Const SubjectID As String = "SubjectID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const State As String = "State"
    Public Const PaymentMoney As String = "PaymentMoney"
    Public Const AvailableMoney As String = "AvailableMoney"
    Public Const LastSaleTime As String = "LastSaleTime"
    Public Shared Function SelectString() As String
        Return "select * from Mem_GouWu"
    End Function

    ''' <summary>
    ''' A colstring such as AvailableMoney &amp; "," &amp; State gives "select AvailableMoney,State
    ''' from Mem_GouWu".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from Mem_GouWu"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Mem_GouWu set "
    End Function

    ''' <summary>
    ''' Add a where clause, with a leading space, to limit the rows removed; otherwise every row
    ''' matches.
    ''' </summary>
    Public Shared Function DeleteString() As String
        Return "delete from Mem_GouWu"
    End Function

    Public Shared Function [ToString]() As String
        Return "Mem_GouWu"
    End Function
End Class
End Namespace
