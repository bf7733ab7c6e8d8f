' Supplies column names for Oper_AdjustBill, with paired From and To columns for store room, sub
' company, date and recorder. Shared functions return select, update and delete prefixes for the
' table.
Namespace Oper
Public Class AdjustBill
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

    Public Const Completed As String = "Completed"
    Public Const Auditing As String = "Auditing"

    Public Shared Function SelectString() As String
        Return "select * from Oper_AdjustBill"
    End Function

    ''' <summary>
    ''' FromStoreRoomID &amp; "," &amp; ToStoreRoomID gives "select FromStoreRoomID,ToStoreRoomID
    ''' from Oper_AdjustBill".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from Oper_AdjustBill"
    End Function

    ''' <summary>
    ''' An update such as UpdateString() &amp; Completed &amp; "=1 where id=9" yields "update
    ''' Oper_AdjustBill set Completed=1 where id=9".
    ''' </summary>
    Public Shared Function UpdateString() As String
        Return "update Oper_AdjustBill set "
    End Function

    Public Shared Function DeleteString() As String
        Return "delete from Oper_AdjustBill"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_AdjustBill"
    End Function
End Class
End Namespace
