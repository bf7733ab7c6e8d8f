' Holds the column names of Mem_JiFenDV as constants whose values match their names, plus a name
' accessor and two select builders. All three methods repeat the same object-name literal, so
' renaming the object means editing all three.
Namespace Mem
Public Class JiFenDV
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
    ''' <summary>
    ''' Shared and Shadows, so JiFenDV.ToString() returns the object name; an instance seen through
    ''' an Object reference still runs Object.ToString and yields the type name instead.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Mem_JiFenDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Mem_JiFenDV"
    End Function
    ''' <summary>
    ''' The text is concatenated without any check; Nothing or "" leaves "select  from Mem_JiFenDV",
    ''' which lists no columns.
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Mem_JiFenDV"
    End Function
End Class
End Namespace
