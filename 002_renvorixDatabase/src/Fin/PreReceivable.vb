' Supplies column-name constants and statement prefixes for the Fin_PreReceivable table. Each
' function returns a fresh literal string, and callers append where or set clauses to finish the
' SQL.
Namespace Fin
Public Class PreReceivable
    Public Const id As String = "id"
    Public Const [Date] As String = "Date"
    Public Const BillCode As String = "BillCode"
    Public Const ClientID As String = "ClientID"
    Public Const [Money] As String = "Money"
    Public Const AccountID As String = "AccountID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const SubjectID As String = "SubjectID"
    Public Const Transactor As String = "Transactor"
    Public Const ChequeCode As String = "ChequeCode"
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"
    Public Const Auditing As String = "Auditing"

    ''' <summary>
    ''' The result ends on the table name with no trailing space, so an appended filter must begin
    ''' with one, as in " where ClientID=7".
    ''' </summary>
    Public Shared Function SelectString() As String
        Return "select * from Fin_PreReceivable"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from Fin_PreReceivable"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Fin_PreReceivable set "
    End Function

    ''' <summary>
    ''' Without an appended where clause, the returned statement removes every row of the table.
    ''' </summary>
    Public Shared Function DeleteString() As String
        Return "delete from Fin_PreReceivable"
    End Function

    Public Shared Function [ToString]() As String
        Return "Fin_PreReceivable"
    End Function
End Class
End Namespace
