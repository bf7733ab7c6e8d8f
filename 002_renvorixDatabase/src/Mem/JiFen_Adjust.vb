' Provides the column names of Mem_JiFen_Adjust and the SQL prefixes for it. Callers join these
' strings with their own clauses to form runnable statements.
Namespace Mem
Public Class JiFen_Adjust
    Public Const id As String = "id"
    Public Const MemberID As String = "MemberID"
    Public Const [Date] As String = "Date"
    Public Const JiFen As String = "JiFen"
    Public Const Cause As String = "Cause"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const Recorder As String = "Recorder"

    Public Shared Function SelectString() As String
        Return "select * from Mem_JiFen_Adjust"
    End Function

    ''' <summary>
    ''' MemberID &amp; "," &amp; JiFen as colstring yields "select MemberID,JiFen from
    ''' Mem_JiFen_Adjust".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from Mem_JiFen_Adjust"
    End Function

    ''' <summary>
    ''' Appended text follows "set " directly, so it starts with the first assignment.
    ''' </summary>
    Public Shared Function UpdateString() As String
        Return "update Mem_JiFen_Adjust set "
    End Function

    Public Shared Function DeleteString() As String
        Return "delete from Mem_JiFen_Adjust"
    End Function

    Public Shared Function [ToString]() As String
        Return "Mem_JiFen_Adjust"
    End Function
End Class
End Namespace
