' Defines the column names of Oper_Cashback and returns the table name plus select, update and
' delete prefixes for it.
Namespace Oper
Public Class Cashback
    Public Const id As String = "id"
    Public Const ClientID As String = "ClientID"
    Public Const BillID As String = "BillID"
    Public Const [Date] As String = "Date"
    ''' <summary>
    ''' The member and the string are both spelled Moeny, so SQL built from this constant names a
    ''' column called Moeny.
    ''' </summary>
    Public Const Moeny As String = "Moeny"
    Public Const PromotionName As String = "PromotionName"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"

    Public Shared Function SelectString() As String
        Return "select * from Oper_Cashback"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' ClientID & "," & Moeny gives "select ClientID,Moeny from Oper_Cashback".
        Return "select " & colstring & " from Oper_Cashback"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Oper_Cashback set "
    End Function

    Public Shared Function DeleteString() As String
        Return "delete from Oper_Cashback"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_Cashback"
    End Function
End Class
End Namespace
