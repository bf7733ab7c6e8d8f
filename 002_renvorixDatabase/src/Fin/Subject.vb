' Holds the column names of the Fin_Subject table, including ParentID and Path, and the fixed SQL
' prefixes for reading, changing and deleting its rows.
Namespace Fin
Public Class Subject
    Public Const id As String = "id"

    Public Const Name As String = "Name"

    Public Const ParentID As String = "ParentID"

    Public Const SortID As String = "SortID"

    Public Const NameSpell As String = "NameSpell"

    Public Const Path As String = "Path"

    Public Shared Function SelectString() As String
        Return "select * from Fin_Subject"
    End Function

    ''' <summary>
    ''' With colstring = id &amp; "," &amp; ParentID, the result is "select id,ParentID from
    ''' Fin_Subject".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from Fin_Subject"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Fin_Subject set "
    End Function

    Public Shared Function DeleteString() As String
        Return "delete from Fin_Subject"
    End Function

    ''' <summary>
    ''' Because it is Shared, it is called on the class itself, as Fin.Subject.ToString(), not on an
    ''' instance.
    ''' </summary>
    Public Shared Function [ToString]() As String
        Return "Fin_Subject"
    End Function
End Class
End Namespace
