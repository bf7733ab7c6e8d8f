' Column keys for Oper_InOrderBillDV, covering supplier id and display columns, amounts, State and
' BillState, plus ToString and SelectString for the same object. Each constant's value is its own
' name.
Namespace Oper
Public Class InOrderBillDV
    Public Const id As String = "id"
    Public Const BillCode As String = "BillCode"
    Public Const SupplierID As String = "SupplierID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const [Date] As String = "Date"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const Quantity As String = "Quantity"
    Public Const Money As String = "Money"
    Public Const ActualMoney As String = "ActualMoney"
    ''' <summary>
    ''' State and BillState are distinct keys with distinct values; this class gives neither a
    ''' meaning.
    ''' </summary>
    Public Const State As String = "State"
    Public Const BillSN As String = "BillSN"
    Public Const SupplierName As String = "SupplierName"
    Public Const SupplierCode As String = "SupplierCode"
    Public Const SupplierLinkman As String = "SupplierLinkman"
    Public Const SupplierTel As String = "SupplierTel"
    Public Const SupplierNameSpell As String = "SupplierNameSpell"
    Public Const BillState As String = "BillState"
    Public Const SubCompany As String = "SubCompany"
    Public Const KindsQuantity As String = "KindsQuantity"
    ''' <summary>
    ''' Shared, so call InOrderBillDV.ToString(); the literal must stay equal to the one in both
    ''' SelectString overloads or the name and the queries would point at different objects.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Oper_InOrderBillDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Oper_InOrderBillDV"
    End Function
    ''' <summary>
    ''' "SupplierName,BillState" yields "select SupplierName,BillState from Oper_InOrderBillDV".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Oper_InOrderBillDV"
    End Function
End Class
End Namespace
