' Defines string constants for the columns of the Fin_PaymentByWuLiuDV table or view and Shared
' functions that return its name and build select statements. Each constant's text equals its
' identifier, and nothing is kept between calls. The object name is duplicated in ToString and
' both SelectString overloads, so any change must be made in all three.
Namespace Fin
Public Class PaymentByWuLiuDV
#Region " 列名 "
    Public Const id            As String = "id"
    Public Const BillCode      As String = "BillCode"
    ''' <summary>
    ''' The keyword Date is escaped with brackets.
    ''' </summary>
    Public Const [Date]        As String = "Date"
    Public Const CompanyID     As String = "CompanyID"
    Public Const Money         As String = "Money"
    Public Const AccountID     As String = "AccountID"
    Public Const SubCompanyID  As String = "SubCompanyID"
    Public Const Transactor    As String = "Transactor"
    Public Const ChequeCode    As String = "ChequeCode"
    Public Const SubjectID     As String = "SubjectID"
    Public Const Remark        As String = "Remark"
    Public Const WLBillID      As String = "WLBillID"
    Public Const Recorder      As String = "Recorder"
    Public Const Auditing      As String = "Auditing"
    Public Const PrintTimes    As String = "PrintTimes"
    Public Const CompanyName   As String = "CompanyName"
    Public Const CompanyNameSpell  As String = "CompanyNameSpell"
    Public Const WuLiuBillCode As String = "WuLiuBillCode"
    Public Const SubCompany    As String = "SubCompany"
    Public Const Account       As String = "Account"
    Public Const SubjectPath   As String = "SubjectPath"
#End Region

    ''' <summary>
    ''' Returns "Fin_PaymentByWuLiuDV", the Fin prefix plus the class name.
    ''' </summary>
    Public Overloads Shared Function ToString() As String
        Return "Fin_PaymentByWuLiuDV"
    End Function

    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_PaymentByWuLiuDV"
    End Function

    ''' <summary>
    ''' For example, WuLiuBillCode &amp; "," &amp; CompanyName yields "select
    ''' WuLiuBillCode,CompanyName from Fin_PaymentByWuLiuDV"; the list is inserted verbatim.
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_PaymentByWuLiuDV"
    End Function
End Class
End Namespace
