' Gives constant column names for Fin_ReceivableByOther, and shared functions return select,
' update and delete prefixes for that table. None of them reads or writes the database itself.
Namespace Fin
Public Class ReceivableByOther
    Public Const id As String = "id"
    Public Const [Date] As String = "Date"
    Public Const BillCode As String = "BillCode"
    Public Const [Money] As String = "Money"
    Public Const ClientID As String = "ClientID"
    Public Const Cause As String = "Cause"
    Public Const Recorder As String = "Recorder"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const Auditing As String = "Auditing"
    Public Const PrintTimes As String = "PrintTimes"

    Public Shared Function SelectString() As String
        Return "select * from Fin_ReceivableByOther"
    End Function

    ''' <summary>
    ''' A colstring of Nothing is concatenated as an empty string, which yields "select  from
    ''' Fin_ReceivableByOther" with no column list.
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from Fin_ReceivableByOther"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Fin_ReceivableByOther set "
    End Function

    ''' <summary>
    ''' The statement has no where clause, so callers append one to limit which rows are removed.
    ''' </summary>
    Public Shared Function DeleteString() As String
        Return "delete from Fin_ReceivableByOther"
    End Function

    Public Shared Function [ToString]() As String
        Return "Fin_ReceivableByOther"
    End Function
End Class
End Namespace
