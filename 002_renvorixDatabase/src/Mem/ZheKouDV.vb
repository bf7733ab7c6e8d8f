' Column keys for Mem_ZheKouDV, with a name accessor and select builders. Its set follows
' JiFenDV's member columns but drops JiFen, adds gdDiscount beside Discount, and adds LevelName
' beside LevelID.
Namespace Mem
Public Class ZheKouDV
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
    ''' <summary>
    ''' gdDiscount and Discount are separate constants with separate values, so each names its own
    ''' column.
    ''' </summary>
    Public Const gdDiscount As String = "gdDiscount"
    Public Const Discount As String = "Discount"
    Public Const LevelName As String = "LevelName"
    ''' <summary>
    ''' Returns the same literal used inside both SelectString overloads, so keep the three in step
    ''' when renaming.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Mem_ZheKouDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Mem_ZheKouDV"
    End Function
    ''' <summary>
    ''' For example, inside the class SelectString(LevelName + "," + Discount) gives "select
    ''' LevelName,Discount from Mem_ZheKouDV".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Mem_ZheKouDV"
    End Function
End Class
End Namespace
