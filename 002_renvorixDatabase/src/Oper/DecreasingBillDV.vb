' Column keys for Oper_DecreasingBillDV, naming the client, store room and sub company both by id
' and by display columns such as ClientName and StoreRoomName. ToString returns the object name
' and the SelectString overloads wrap it in a select.
Namespace Oper
Public Class DecreasingBillDV
    Public Const id As String = "id"
    Public Const BillCode As String = "BillCode"
    Public Const ClientID As String = "ClientID"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const [Date] As String = "Date"
    Public Const Quantity As String = "Quantity"
    Public Const Money As String = "Money"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const Auditing As String = "Auditing"
    ''' <summary>
    ''' BillType is only a key here; this class defines none of its values or their meanings.
    ''' </summary>
    Public Const BillType As String = "BillType"
    Public Const BillSN As String = "BillSN"
    Public Const ClientName As String = "ClientName"
    Public Const ClientCode As String = "ClientCode"
    Public Const ClientLinkman As String = "ClientLinkman"
    Public Const ClientTel As String = "ClientTel"
    Public Const ClientNameSpell As String = "ClientNameSpell"
    Public Const StoreRoomName As String = "StoreRoomName"
    Public Const SubCompany As String = "SubCompany"
    Public Const KindsQuantity As String = "KindsQuantity"
    Public Shared Shadows Function ToString() As String
        Return "Oper_DecreasingBillDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Oper_DecreasingBillDV"
    End Function
    ''' <summary>
    ''' Passing ClientName &amp; "," &amp; KindsQuantity yields "select ClientName,KindsQuantity
    ''' from Oper_DecreasingBillDV", while Nothing yields "select  from Oper_DecreasingBillDV".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Oper_DecreasingBillDV"
    End Function
End Class
End Namespace
