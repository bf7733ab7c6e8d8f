' Lists the columns of the Fin_Deposit_Supplier_ReturnDV table or view as constants whose values
' equal their own names, and provides Shared helpers for its name and for select text. No instance
' is needed and no data is kept between calls. ToString and the two SelectString overloads each
' hard-code the object name, so those three strings move together if the object is renamed.
Namespace Fin
Public Class Deposit_Supplier_ReturnDV
#Region " 列名 "
    Public Const id                As String = "id"
    Public Const BillID            As String = "BillID"
    Public Const BillCode          As String = "BillCode"
    ''' <summary>
    ''' The bracketed identifier only escapes the Date keyword.
    ''' </summary>
    Public Const [Date]            As String = "Date"
    Public Const Money             As String = "Money"
    Public Const AccountID         As String = "AccountID"
    Public Const SubCompanyID      As String = "SubCompanyID"
    Public Const Transactor        As String = "Transactor"
    Public Const ChequeCode        As String = "ChequeCode"
    Public Const SubjectID         As String = "SubjectID"
    Public Const Remark            As String = "Remark"
    Public Const Recorder          As String = "Recorder"
    Public Const Auditing          As String = "Auditing"
    Public Const PaymentBillCode   As String = "PaymentBillCode"
    Public Const PaymentDate       As String = "PaymentDate"
    Public Const SupplierID        As String = "SupplierID"
    Public Const SupplierName      As String = "SupplierName"
    Public Const SupplierNameSpell As String = "SupplierNameSpell"
    Public Const SubCompany        As String = "SubCompany"
    Public Const Account           As String = "Account"
    Public Const SubjectPath       As String = "SubjectPath"
#End Region

    ''' <summary>
    ''' Yields "Fin_Deposit_Supplier_ReturnDV": the namespace, an underscore, then the class name.
    ''' </summary>
    Public Overloads Shared Function ToString() As String
        Return "Fin_Deposit_Supplier_ReturnDV"
    End Function

    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_Deposit_Supplier_ReturnDV"
    End Function

    ''' <summary>
    ''' colstring is concatenated unchanged. For example, PaymentBillCode &amp; "," &amp;
    ''' PaymentDate produces "select PaymentBillCode,PaymentDate from
    ''' Fin_Deposit_Supplier_ReturnDV", while an empty colstring produces a statement with no
    ''' columns.
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_Deposit_Supplier_ReturnDV"
    End Function
End Class
End Namespace
