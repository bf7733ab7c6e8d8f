' Names the columns of Fin_PreReceivable_Return and returns the SQL openings used against it. The
' constants can fill the column list passed to SelectString or the assignments written after
' UpdateString.
Namespace Fin
Public Class PreReceivable_Return
    Public Const id As String = "id"
    Public Const BillID As String = "BillID"
    Public Const [Date] As String = "Date"
    Public Const BillCode As String = "BillCode"
    Public Const [Money] As String = "Money"
    Public Const AccountID As String = "AccountID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const SubjectID As String = "SubjectID"
    Public Const Transactor As String = "Transactor"
    Public Const ChequeCode As String = "ChequeCode"
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"
    Public Const Auditing As String = "Auditing"

    Public Shared Function SelectString() As String
        Return "select * from Fin_PreReceivable_Return"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from Fin_PreReceivable_Return"
    End Function

    ''' <summary>
    ''' The trailing space after set lets callers append pairs directly: UpdateString() &amp;
    ''' Auditing &amp; "=1 where id=4" gives "update Fin_PreReceivable_Return set Auditing=1 where
    ''' id=4".
    ''' </summary>
    Public Shared Function UpdateString() As String
        Return "update Fin_PreReceivable_Return set "
    End Function

    Public Shared Function DeleteString() As String
        Return "delete from Fin_PreReceivable_Return"
    End Function

    ''' <summary>
    ''' Returns only the bare table name, which callers can drop into statements these helpers do
    ''' not build, such as an insert.
    ''' </summary>
    Public Shared Function [ToString]() As String
        Return "Fin_PreReceivable_Return"
    End Function
End Class
End Namespace
