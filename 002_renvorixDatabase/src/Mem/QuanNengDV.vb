' Column keys for Mem_QuanNengDV, plus its name and select builders. The 29 constants match
' JiFenDV's one for one in both name and value, so a key taken from either class names the same
' column string.
Namespace Mem
Public Class QuanNengDV
    ''' <summary>
    ''' The name id is lower-case, and Visual Basic identifiers ignore case, so adding an ID
    ''' constant here would clash with it.
    ''' </summary>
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
    Public Shared Shadows Function ToString() As String
        Return "Mem_QuanNengDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Mem_QuanNengDV"
    End Function
    ''' <summary>
    ''' The caller must supply a valid column list because the text goes in unchanged; for example,
    ''' "Name,JiFen" yields "select Name,JiFen from Mem_QuanNengDV".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Mem_QuanNengDV"
    End Function
End Class
End Namespace
