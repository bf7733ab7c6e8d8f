' Keeps the column names of Mem_Card_Replacement, such as OldCardCode and NewCardCode, and returns
' the SQL openings for that table. Every member is Shared, so no instance is needed.
Namespace Mem
Public Class Card_Replacement
    Public Const id As String = "id"
    Public Const MemberID As String = "MemberID"
    Public Const OldCardCode As String = "OldCardCode"
    Public Const NewCardCode As String = "NewCardCode"
    Public Const [Date] As String = "Date"
    Public Const Cause As String = "Cause"
    Public Const Remark As String = "Remark"

    Public Shared Function SelectString() As String
        Return "select * from Mem_Card_Replacement"
    End Function

    ''' <summary>
    ''' For example, OldCardCode &amp; "," &amp; NewCardCode gives "select OldCardCode,NewCardCode
    ''' from Mem_Card_Replacement".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from Mem_Card_Replacement"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Mem_Card_Replacement set "
    End Function

    ''' <summary>
    ''' Returns a delete with no filter, which covers every row until a where clause is added.
    ''' </summary>
    Public Shared Function DeleteString() As String
        Return "delete from Mem_Card_Replacement"
    End Function

    Public Shared Function [ToString]() As String
        Return "Mem_Card_Replacement"
    End Function
End Class
End Namespace
