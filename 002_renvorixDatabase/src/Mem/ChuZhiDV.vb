' Gives each column of the Mem_ChuZhiDV table or view a string constant whose value repeats its
' identifier, and provides Shared functions for the object name and select statements. No instance
' is created, and no data is kept between calls, so the members can be used in any order. ToString
' and both SelectString overloads each contain the object name literally, and those three strings
' must stay identical.
Namespace Mem
Public Class ChuZhiDV
#Region " 列名 "
    Public Const id            As String = "id"
    Public Const Name          As String = "Name"
    Public Const Sex           As String = "Sex"
    Public Const Tel           As String = "Tel"
    Public Const Birthday      As String = "Birthday"
    Public Const MobileTel     As String = "MobileTel"
    Public Const Address       As String = "Address"
    Public Const CardCode      As String = "CardCode"
    Public Const Remark        As String = "Remark"
    Public Const PassWord      As String = "PassWord"
    Public Const LevelID       As String = "LevelID"
    Public Const NameSpell     As String = "NameSpell"
    Public Const AutoUpdate    As String = "AutoUpdate"
    Public Const State         As String = "State"
    Public Const JoinDate      As String = "JoinDate"
    Public Const EndDate       As String = "EndDate"
    Public Const UpdateTime    As String = "UpdateTime"
    Public Const GroupID       As String = "GroupID"
    Public Const GroupPath     As String = "GroupPath"
    Public Const Type          As String = "Type"
    Public Const SubCompanyID  As String = "SubCompanyID"
    Public Const Recorder      As String = "Recorder"
    Public Const ChuZhiMoney   As String = "ChuZhiMoney"
    Public Const PaymentMoney  As String = "PaymentMoney"
    Public Const AvailableMoney As String = "AvailableMoney"
    Public Const LastSaleTime  As String = "LastSaleTime"
    Public Const SaleMoney     As String = "SaleMoney"
    Public Const Discount      As String = "Discount"
    Public Const JiFen         As String = "JiFen"

#End Region

    ''' <summary>
    ''' Returns "Mem_ChuZhiDV": the namespace, an underscore, then the class name. It is the same
    ''' name the select strings query.
    ''' </summary>
    Public Overloads Shared Function ToString() As String
        Return "Mem_ChuZhiDV"
    End Function

    ''' <summary>
    ''' "*" brings back all columns the object has when queried, not just those named by the
    ''' constants above.
    ''' </summary>
    Public Overloads Shared Function SelectString() As String
        Return "select * from Mem_ChuZhiDV"
    End Function

    ''' <summary>
    ''' colstring is placed between "select " and " from Mem_ChuZhiDV" without checking. For
    ''' example, ChuZhiMoney &amp; "," &amp; PaymentMoney &amp; "," &amp; AvailableMoney gives
    ''' "select ChuZhiMoney,PaymentMoney,AvailableMoney from Mem_ChuZhiDV". An empty string leaves
    ''' no column list.
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Mem_ChuZhiDV"
    End Function
End Class
End Namespace
