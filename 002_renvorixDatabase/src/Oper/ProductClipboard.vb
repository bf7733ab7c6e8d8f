' Names the columns of Oper_ProductClipboard, including CreatorID, CreatTime and KeyName, and
' returns the table name and SQL prefixes for it.
Namespace Oper
Public Class ProductClipboard
    Public Const id As String = "id"
    Public Const ProductID As String = "ProductID"
    Public Const Quantity As String = "Quantity"
    Public Const GroupID As String = "GroupID"
    Public Const CreatorID As String = "CreatorID"
    ''' <summary>
    ''' CreatTime is used as written; the constant and the column string match exactly.
    ''' </summary>
    Public Const CreatTime As String = "CreatTime"
    Public Const KeyName As String = "KeyName"
    Public Const Remark As String = "Remark"

    Public Shared Function SelectString() As String
        Return "select * from Oper_ProductClipboard"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' ProductID & "," & Quantity gives "select ProductID,Quantity from Oper_ProductClipboard".
        Return "select " & colstring & " from Oper_ProductClipboard"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Oper_ProductClipboard set "
    End Function

    Public Shared Function DeleteString() As String
        ' On its own, this clears the whole table; a where clause such as " where CreatorID=2"
        ' narrows it.
        Return "delete from Oper_ProductClipboard"
    End Function

    Public Shared Function [ToString]() As String
        Return "Oper_ProductClipboard"
    End Function
End Class
End Namespace
