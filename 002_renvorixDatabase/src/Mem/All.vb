' Holds constants for the columns of the Mem_All table or view and Shared functions that return
' its name and build select statements. Each value equals its identifier, and the class keeps no
' state. The object name is hard-coded in ToString and in both SelectString overloads, so a rename
' must cover all three.
Namespace Mem
Public Class All
#Region " 列名 "
    Public Const id                As String = "id"
    Public Const Name              As String = "Name"
    Public Const Sex               As String = "Sex"
    Public Const Tel               As String = "Tel"
    Public Const MobileTel         As String = "MobileTel"
    Public Const Address           As String = "Address"
    Public Const CardCode          As String = "CardCode"
    Public Const Remark            As String = "Remark"
    Public Const NameSpell         As String = "NameSpell"
    Public Const State             As String = "State"
    Public Const SubCompanyID      As String = "SubCompanyID"
    Public Const PassWord          As String = "PassWord"
    Public Const ChuZhiMoney       As String = "ChuZhiMoney"
    Public Const PaymentMoney      As String = "PaymentMoney"
    Public Const AvailableMoney    As String = "AvailableMoney"
    Public Const LastSaleTime      As String = "LastSaleTime"
    Public Const SaleMoney         As String = "SaleMoney"
    Public Const Discount          As String = "Discount"
    Public Const JiFen             As String = "JiFen"
    Public Const EndDate           As String = "EndDate"
    Public Const Type              As String = "Type"
    Public Const TypeName          As String = "TypeName"

#End Region

    ''' <summary>
    ''' Called on the class, it returns "Mem_All": the Mem namespace plus the class name.
    ''' </summary>
    Public Overloads Shared Function ToString() As String
        Return "Mem_All"
    End Function

    ''' <summary>
    ''' Selects every column with "*", so the result includes any column that has no constant here.
    ''' </summary>
    Public Overloads Shared Function SelectString() As String
        Return "select * from Mem_All"
    End Function

    ''' <summary>
    ''' For example, CardCode &amp; "," &amp; AvailableMoney gives "select CardCode,AvailableMoney
    ''' from Mem_All"; colstring is inserted verbatim and is not checked.
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Mem_All"
    End Function
End Class
End Namespace
