' Names the four columns of Mem_Level_ZheKou and returns the table name and fixed select, update
' and delete prefixes for it.
Namespace Mem
Public Class Level_ZheKou
    Public Const id As String = "id"
    Public Const Name As String = "Name"
    Public Const UpdateMoney As String = "UpdateMoney"
    Public Const Discount As String = "Discount"

    Public Shared Function SelectString() As String
        Return "select * from Mem_Level_ZheKou"
    End Function

    ''' <summary>
    ''' Name &amp; "," &amp; Discount gives "select Name,Discount from Mem_Level_ZheKou".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from Mem_Level_ZheKou"
    End Function


    Public Shared Function UpdateString() As String
        Return "update Mem_Level_ZheKou set "
    End Function

    ''' <summary>
    ''' Without a where clause, this removes all rows.
    ''' </summary>
    Public Shared Function DeleteString() As String
        Return "delete from Mem_Level_ZheKou"
    End Function

    Public Shared Function [ToString]() As String
        Return "Mem_Level_ZheKou"
    End Function
End Class
End Namespace
