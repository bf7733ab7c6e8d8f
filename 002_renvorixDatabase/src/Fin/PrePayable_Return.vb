' Maps the Fin_PrePayable_Return table. String constants name its columns, and shared functions
' return fixed statement prefixes that callers extend into full SQL. Nothing is stored, so the
' calls may come in any order.
Namespace Fin
Public Class PrePayable_Return
    Public Const id As String = "id"
    Public Const BillID As String = "BillID"
    Public Const BillCode As String = "BillCode"
    ''' <summary>
    ''' Date is a Visual Basic keyword, so the member name needs brackets; the string value is still
    ''' plain Date.
    ''' </summary>
    Public Const [Date] As String = "Date"
    Public Const [Money] As String = "Money"
    Public Const AccountID As String = "AccountID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const Transactor As String = "Transactor"
    Public Const ChequeCode As String = "ChequeCode"
    Public Const SubjectID As String = "SubjectID"
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"
    Public Const Auditing As String = "Auditing"

    Public Shared Function SelectString() As String
        Return "select * from Fin_PrePayable_Return"
    End Function

    ''' <summary>
    ''' colstring is pasted in verbatim, so BillID &amp; "," &amp; Money gives "select BillID,Money
    ''' from Fin_PrePayable_Return".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from Fin_PrePayable_Return"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Fin_PrePayable_Return set "
    End Function

    Public Shared Function DeleteString() As String
        Return "delete from Fin_PrePayable_Return"
    End Function

    Public Shared Function [ToString]() As String
        Return "Fin_PrePayable_Return"
    End Function
End Class
End Namespace
