' Column keys for Oper_InBillDV, covering supplier, store room and sub company ids with their
' display columns, amount columns (Money, ActualMoney, OtherMoney, DealMoney), the
' PaymentMoney/UnPaymentMoney and KaiPiaoMoney/UnKaiPiaoMoney pairs, and status columns such as
' Auditing and Returns. ToString gives the object name and SelectString builds queries from it.
' Each value equals its constant's name, so the keys can index result columns or be joined into a
' column list.
Namespace Oper
Public Class InBillDV
    Public Const id As String = "id"
    Public Const BillCode As String = "BillCode"
    Public Const OrderID As String = "OrderID"
    Public Const SupplierID As String = "SupplierID"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const [Date] As String = "Date"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const Quantity As String = "Quantity"
    Public Const Money As String = "Money"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const OtherMoney As String = "OtherMoney"
    Public Const DealMoney As String = "DealMoney"
    Public Const Returns As String = "Returns"
    Public Const Auditing As String = "Auditing"
    Public Const SupplierBillCode As String = "SupplierBillCode"
    Public Const PriceMode As String = "PriceMode"
    Public Const PaymentMode As String = "PaymentMode"
    ''' <summary>
    ''' Keys such as DuiZhang, TuiRu and KaiPiao hold exactly their own names, like every other
    ''' constant here.
    ''' </summary>
    Public Const DuiZhang As String = "DuiZhang"
    Public Const TuiRu As String = "TuiRu"
    Public Const BillSN As String = "BillSN"
    Public Const SupplierName As String = "SupplierName"
    Public Const SupplierCode As String = "SupplierCode"
    Public Const SupplierLinkman As String = "SupplierLinkman"
    Public Const SupplierTel As String = "SupplierTel"
    Public Const SupplierNameSpell As String = "SupplierNameSpell"
    ''' <summary>
    ''' PaymentMoney and UnPaymentMoney are separate keys; this class computes neither from Money or
    ''' DealMoney.
    ''' </summary>
    Public Const PaymentMoney As String = "PaymentMoney"
    Public Const UnPaymentMoney As String = "UnPaymentMoney"
    Public Const KaiPiao As String = "KaiPiao"
    Public Const KaiPiaoMoney As String = "KaiPiaoMoney"
    Public Const UnKaiPiaoMoney As String = "UnKaiPiaoMoney"
    Public Const StoreRoomName As String = "StoreRoomName"
    Public Const SubCompany As String = "SubCompany"
    Public Const KindsQuantity As String = "KindsQuantity"
    ''' <summary>
    ''' Uses the same literal as both SelectString overloads.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Oper_InBillDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Oper_InBillDV"
    End Function
    ''' <summary>
    ''' A list such as "BillCode,SupplierName,UnPaymentMoney" yields "select
    ''' BillCode,SupplierName,UnPaymentMoney from Oper_InBillDV".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Oper_InBillDV"
    End Function
End Class
End Namespace
