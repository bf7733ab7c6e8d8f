' Column keys for Oper_IncreasingBillDV, naming the supplier, store room and sub company by id and
' by display column, with Quantity, Money, Auditing and BillType. Compared with DecreasingBillDV,
' it swaps the Client keys for Supplier keys and keeps the rest.
Namespace Oper
Public Class IncreasingBillDV
    Public Const id As String = "id"
    Public Const BillCode As String = "BillCode"
    Public Const SupplierID As String = "SupplierID"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const SubCompanyID As String = "SubCompanyID"
    ''' <summary>
    ''' Date is bracketed because it is a Visual Basic keyword; the key is plain Date.
    ''' </summary>
    Public Const [Date] As String = "Date"
    Public Const Quantity As String = "Quantity"
    Public Const Money As String = "Money"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const Auditing As String = "Auditing"
    Public Const BillType As String = "BillType"
    Public Const BillSN As String = "BillSN"
    Public Const SupplierName As String = "SupplierName"
    Public Const SupplierCode As String = "SupplierCode"
    Public Const SupplierLinkman As String = "SupplierLinkman"
    Public Const SupplierTel As String = "SupplierTel"
    Public Const SupplierNameSpell As String = "SupplierNameSpell"
    Public Const StoreRoomName As String = "StoreRoomName"
    Public Const SubCompany As String = "SubCompany"
    Public Const KindsQuantity As String = "KindsQuantity"
    ''' <summary>
    ''' Being Shared and Shadows, it hides Object.ToString by name; call it on the class to get
    ''' "Oper_IncreasingBillDV".
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Oper_IncreasingBillDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Oper_IncreasingBillDV"
    End Function
    ''' <summary>
    ''' For example, "SupplierName,Money" yields "select SupplierName,Money from
    ''' Oper_IncreasingBillDV".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Oper_IncreasingBillDV"
    End Function
End Class
End Namespace
