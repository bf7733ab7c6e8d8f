' Column keys for Oper_CashbackDV, with a name accessor and select builders; every value equals
' its constant's name.
Namespace Oper
Public Class CashbackDV
    Public Const id As String = "id"
    Public Const ClientID As String = "ClientID"
    Public Const BillID As String = "BillID"
    Public Const [Date] As String = "Date"
    ''' <summary>
    ''' The key is spelled Moeny and must be used that way; a "Money" string would not match this
    ''' value.
    ''' </summary>
    Public Const Moeny As String = "Moeny"
    Public Const PromotionName As String = "PromotionName"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const ClientName As String = "ClientName"
    Public Const ClientCode As String = "ClientCode"
    Public Const ClientType As String = "ClientType"
    Public Shared Shadows Function ToString() As String
        Return "Oper_CashbackDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Oper_CashbackDV"
    End Function
    ''' <summary>
    ''' For example, "ClientName,Moeny" gives "select ClientName,Moeny from Oper_CashbackDV".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Oper_CashbackDV"
    End Function
End Class
End Namespace
