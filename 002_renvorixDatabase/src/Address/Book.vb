Imports System.Data.SqlClient

Namespace Address
'** Address_Book
'** 描述:用作表名的定义
Public Class Book
    '关键标识
    Public Const id As String = "id"
    ''' <summary>
    ''' Each value is the same text as its identifier and is joined into SQL as an Address_Book
    ''' column name, so renaming a column means changing the string, not the constant's name.
    ''' </summary>
    Public Const Name As String = "Name"
    Public Const Sex As String = "Sex"
    Public Const WorkPlace As String = "WorkPlace"
    Public Const GroupID As String = "GroupID"
    Public Const GroupPath As String = "GroupPath"
    Public Const NameSpell As String = "NameSpell"
    Public Const CreatTime As String = "CreatTime"
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        SelectString = "select * from Address_Book"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' colstring is inserted verbatim: SelectString(Book.Name & "," & Book.Sex) yields select
        ' Name,Sex from Address_Book.
        SelectString = "select " & colstring & " from Address_Book"
    End Function

    Public Shared Function UpdateString() As String
        ' The trailing space lets a caller append assignments and then a where clause directly
        ' after it.
        UpdateString = "update Address_Book set "
    End Function

    Public Shared Function DeleteString() As String
        DeleteString = "delete from Address_Book"
    End Function

    Public Shared Shadows Function ToString() As String
        ToString = "Address_Book"
    End Function
End Class
End Namespace
