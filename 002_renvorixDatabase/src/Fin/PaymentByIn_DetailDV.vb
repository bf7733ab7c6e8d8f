' Gives the Fin_PaymentByIn_DetailDV table or view a constant for each column and Shared helpers
' that return its name and select statements. No instance or stored data is involved. The object
' name is repeated in ToString and both SelectString overloads, and the three must stay identical.
Namespace Fin
Public Class PaymentByIn_DetailDV
#Region " 列名 "
    Public Const id            As String = "id"
    Public Const Money         As String = "Money"
    Public Const InBillID      As String = "InBillID"
    Public Const BillID        As String = "BillID"
    Public Const BillSN        As String = "BillSN"
    ''' <summary>
    ''' Date must be bracketed because it is a keyword.
    ''' </summary>
    Public Const [Date]        As String = "Date"
    Public Const Recorder      As String = "Recorder"
    Public Const Remark        As String = "Remark"
    Public Const SupplierID    As String = "SupplierID"
    Public Const SubCompanyID  As String = "SubCompanyID"
    Public Const InBillCode    As String = "InBillCode"
    Public Const InQuantity    As String = "InQuantity"
    Public Const InMoney       As String = "InMoney"
    Public Const InDate        As String = "InDate"
    Public Const PaymentMoney  As String = "PaymentMoney"
    Public Const UnPaymentMoney As String = "UnPaymentMoney"
    Public Const SupplierName As String = "SupplierName"
    Public Const SupplierNameSpell As String = "SupplierNameSpell"
    Public Const SubCompany    As String = "SubCompany"
    Public Const Account       As String = "Account"
#End Region

    Public Overloads Shared Function ToString() As String
        Return "Fin_PaymentByIn_DetailDV"
    End Function

    ''' <summary>
    ''' The asterisk selects all columns present at query time, not only those listed here.
    ''' </summary>
    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_PaymentByIn_DetailDV"
    End Function

    ''' <summary>
    ''' For example, InMoney &amp; "," &amp; PaymentMoney &amp; "," &amp; UnPaymentMoney yields
    ''' "select InMoney,PaymentMoney,UnPaymentMoney from Fin_PaymentByIn_DetailDV".
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_PaymentByIn_DetailDV"
    End Function
End Class
End Namespace
