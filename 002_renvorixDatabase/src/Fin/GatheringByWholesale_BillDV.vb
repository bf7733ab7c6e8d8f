' Supplies string constants for each column of the Fin_GatheringByWholesale_BillDV table or view,
' with Shared functions that return its name and compose select text. Each constant's value
' matches its identifier exactly. There is no shared state or required call order. The object name
' is duplicated across ToString and both SelectString overloads and must remain the same in each.
Namespace Fin
Public Class GatheringByWholesale_BillDV
#Region " 列名 "
    Public Const id            As String = "id"
    Public Const BillCode      As String = "BillCode"
    ''' <summary>
    ''' The keyword Date is escaped with brackets.
    ''' </summary>
    Public Const [Date]        As String = "Date"
    Public Const ClientID      As String = "ClientID"
    Public Const Money         As String = "Money"
    Public Const AccountID     As String = "AccountID"
    Public Const SubCompanyID  As String = "SubCompanyID"
    Public Const Transactor    As String = "Transactor"
    Public Const ChequeCode    As String = "ChequeCode"
    Public Const SubjectID     As String = "SubjectID"
    Public Const SalesMan      As String = "SalesMan"
    Public Const Remark        As String = "Remark"
    Public Const Recorder      As String = "Recorder"
    Public Const Auditing      As String = "Auditing"
    Public Const GatheringMode As String = "GatheringMode"
    Public Const BillSN        As String = "BillSN"
    Public Const ClientName    As String = "ClientName"
    Public Const ClientNameSpell As String = "ClientNameSpell"
    Public Const SubCompany    As String = "SubCompany"
    Public Const Account       As String = "Account"
    Public Const SubjectPath   As String = "SubjectPath"
#End Region

    ''' <summary>
    ''' Gives "Fin_GatheringByWholesale_BillDV": the namespace, an underscore and the class name.
    ''' </summary>
    Public Overloads Shared Function ToString() As String
        Return "Fin_GatheringByWholesale_BillDV"
    End Function

    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_GatheringByWholesale_BillDV"
    End Function

    ''' <summary>
    ''' The text of colstring becomes the select list unchanged. For example, BillCode &amp; ","
    ''' &amp; GatheringMode yields "select BillCode,GatheringMode from
    ''' Fin_GatheringByWholesale_BillDV".
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_GatheringByWholesale_BillDV"
    End Function
End Class
End Namespace
