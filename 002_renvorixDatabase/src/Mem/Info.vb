' Describes the Mem_Info table: 31 constants give its column names, each string equal to its
' member name, and five shared functions return its table name or the opening of a select, update
' or delete statement. Callers build complete SQL by joining these pieces with their own clauses.
' There is no instance state, so nothing depends on call order.
Namespace Mem
Public Class Info
    Public Const id As String = "id"
    Public Const Name As String = "Name"
    Public Const Sex As String = "Sex"
    Public Const Tel As String = "Tel"
    Public Const Birthday As String = "Birthday"
    Public Const MobileTel As String = "MobileTel"
    Public Const Address As String = "Address"
    Public Const CardCode As String = "CardCode"
    Public Const Remark As String = "Remark"
    Public Const PassWord As String = "PassWord"
    Public Const LevelID As String = "LevelID"
    Public Const NameSpell As String = "NameSpell"
    Public Const AutoUpdate As String = "AutoUpdate"
    Public Const State As String = "State"
    Public Const JoinDate As String = "JoinDate"
    Public Const EndDate As String = "EndDate"
    Public Const UpdateTime As String = "UpdateTime"
    Public Const GroupID As String = "GroupID"
    Public Const GroupPath As String = "GroupPath"
    Public Const Type As String = "Type"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const Recorder As String = "Recorder"
    Public Const ChuZhiMoney As String = "ChuZhiMoney"
    Public Const PaymentMoney As String = "PaymentMoney"
    Public Const AvailableMoney As String = "AvailableMoney"
    Public Const LastSaleTime As String = "LastSaleTime"
    Public Const SaleMoney As String = "SaleMoney"
    Public Const Discount As String = "Discount"
    Public Const JiFen As String = "JiFen"
    Public Const ICSN As String = "ICSN"
    Public Const WeixinID As String = "WeixinID"

    Public Shared Function SelectString() As String
        Return "select * from Mem_Info"
    End Function

    ''' <summary>
    ''' The column list may mix constants, so Name &amp; "," &amp; CardCode &amp; "," &amp; JiFen
    ''' gives "select Name,CardCode,JiFen from Mem_Info".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from Mem_Info"
    End Function

    ''' <summary>
    ''' A full statement comes from appending assignments and a filter: UpdateString() &amp; State
    ''' &amp; "=0 where id=12" gives "update Mem_Info set State=0 where id=12".
    ''' </summary>
    Public Shared Function UpdateString() As String
        Return "update Mem_Info set "
    End Function

    Public Shared Function DeleteString() As String
        Return "delete from Mem_Info"
    End Function

    Public Shared Function [ToString]() As String
        Return "Mem_Info"
    End Function
End Class
End Namespace
