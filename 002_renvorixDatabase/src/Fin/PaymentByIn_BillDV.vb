' Provides one constant per column of the Fin_PaymentByIn_BillDV table or view, each holding its
' own name, plus Shared functions for the object name and select text. The class keeps no state
' and imposes no call order. ToString and both SelectString overloads hard-code the object name
' separately, so they must be renamed together.
Namespace Fin
Public Class PaymentByIn_BillDV
#Region " 列名 "
    Public Const id            As String = "id"
    Public Const BillCode         As String = "BillCode"
    ''' <summary>
    ''' The brackets allow the keyword Date as a constant name.
    ''' </summary>
    Public Const [Date]        As String = "Date"
    Public Const SupplierID          As String = "SupplierID"
    Public Const Money           As String = "Money"
    Public Const AccountID     As String = "AccountID"
    Public Const SubCompanyID  As String = "SubCompanyID"
    Public Const Transactor    As String = "Transactor"
    Public Const ChequeCode    As String = "ChequeCode"
    Public Const SubjectID     As String = "SubjectID"
    Public Const Remark        As String = "Remark"
    Public Const Recorder      As String = "Recorder"
    Public Const Auditing      As String = "Auditing"
    Public Const PayMode       As String = "PayMode"
    Public Const BillSN        As String = "BillSN"
    Public Const SupplierName  As String = "SupplierName"
    Public Const SupplierNameSpell  As String = "SupplierNameSpell"
    Public Const SubCompany    As String = "SubCompany"
    Public Const Account       As String = "Account"
    Public Const SubjectPath   As String = "SubjectPath"
#End Region

    ''' <summary>
    ''' Returns "Fin_PaymentByIn_BillDV", the namespace prefix plus the class name.
    ''' </summary>
    Public Overloads Shared Function ToString() As String
        Return "Fin_PaymentByIn_BillDV"
    End Function

    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_PaymentByIn_BillDV"
    End Function

    ''' <summary>
    ''' For example, PayMode &amp; "," &amp; Money gives "select PayMode,Money from
    ''' Fin_PaymentByIn_BillDV"; an empty colstring leaves no columns.
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_PaymentByIn_BillDV"
    End Function
End Class
End Namespace
