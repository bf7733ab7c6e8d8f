' Names the columns of the Fin_GatheringByWholesale_DetailDV table or view as constants and
' returns select statements for it through Shared functions. No data is kept between calls.
' ToString and the two SelectString overloads write the object name separately, so they must be
' changed together.
Namespace Fin
Public Class GatheringByWholesale_DetailDV
#Region " 列名 "
    Public Const id            As String = "id"
    Public Const Money         As String = "Money"
    Public Const SaleBillID    As String = "SaleBillID"
    Public Const BillID        As String = "BillID"
    Public Const BillSN        As String = "BillSN"
    ''' <summary>
    ''' Brackets are needed only because Date is a keyword.
    ''' </summary>
    Public Const [Date]        As String = "Date"
    Public Const ClientID      As String = "ClientID"
    Public Const Recorder      As String = "Recorder"
    Public Const SubCompanyID  As String = "SubCompanyID"
    Public Const SaleBillCode  As String = "SaleBillCode"
    Public Const SaleQuantity  As String = "SaleQuantity"
    Public Const SaleMoney     As String = "SaleMoney"
    Public Const SaleDate      As String = "SaleDate"
    Public Const GatheringMoney As String = "GatheringMoney"
    Public Const UnGatheringMoney As String = "UnGatheringMoney"
    Public Const ClientName As String = "ClientName"
    Public Const ClientNameSpell As String = "ClientNameSpell"
    Public Const SubCompany    As String = "SubCompany"
    Public Const Account       As String = "Account"
#End Region

    Public Overloads Shared Function ToString() As String
        Return "Fin_GatheringByWholesale_DetailDV"
    End Function

    ''' <summary>
    ''' "*" brings back every column of the object, including any without a constant.
    ''' </summary>
    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_GatheringByWholesale_DetailDV"
    End Function

    ''' <summary>
    ''' For example, SaleMoney &amp; "," &amp; GatheringMoney &amp; "," &amp; UnGatheringMoney
    ''' produces "select SaleMoney,GatheringMoney,UnGatheringMoney from
    ''' Fin_GatheringByWholesale_DetailDV"; an empty colstring leaves the list blank.
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_GatheringByWholesale_DetailDV"
    End Function
End Class
End Namespace
