' Column keys for Oper_AdjustBillDV, whose columns come in From and To pairs for store room, sub
' company, date and recorder. ToString and both SelectString overloads name Oper_AdjustBillDV, and
' the keys serve for indexing results or for building the column list.
Namespace Oper
Public Class AdjustBillDV
    Public Const id As String = "id"
    Public Const BillCode As String = "BillCode"
    Public Const FromStoreRoomID As String = "FromStoreRoomID"
    Public Const FromSubCompanyID As String = "FromSubCompanyID"
    Public Const FromDate As String = "FromDate"
    Public Const Quantity As String = "Quantity"
    Public Const Money As String = "Money"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const FromRecorder As String = "FromRecorder"
    Public Const FromRemark As String = "FromRemark"
    Public Const ToStoreRoomID As String = "ToStoreRoomID"
    Public Const ToSubCompanyID As String = "ToSubCompanyID"
    Public Const ToDate As String = "ToDate"
    Public Const ToRecorder As String = "ToRecorder"
    ''' <summary>
    ''' Completed and Auditing are only column names here; nothing in this class reads or sets their
    ''' values.
    ''' </summary>
    Public Const Completed As String = "Completed"
    Public Const Auditing As String = "Auditing"
    Public Const BillSN As String = "BillSN"
    Public Const FromStoreRoomName As String = "FromStoreRoomName"
    Public Const ToStoreRoomName As String = "ToStoreRoomName"
    Public Const FromSubCompany As String = "FromSubCompany"
    Public Const ToSubCompany As String = "ToSubCompany"
    Public Const KindsQuantity As String = "KindsQuantity"
    Public Shared Shadows Function ToString() As String
        Return "Oper_AdjustBillDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Oper_AdjustBillDV"
    End Function
    ''' <summary>
    ''' Columns must already be joined with commas; "BillCode,KindsQuantity" gives "select
    ''' BillCode,KindsQuantity from Oper_AdjustBillDV".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Oper_AdjustBillDV"
    End Function
End Class
End Namespace
