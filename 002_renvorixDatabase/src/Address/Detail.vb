Imports System.Data.SqlClient

Namespace Address
'** Address_Detail
'** 描述:用作表名的定义
Public Class Detail
    '关键标识
    Public Const id As String = "id"
    ''' <summary>
    ''' As in the other classes, each value equals its identifier and serves as Address_Detail
    ''' column text in concatenated SQL.
    ''' </summary>
    Public Const Name As String = "Name"
    Public Const Value As String = "Value"
    Public Const PersonID As String = "PersonID"
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        SelectString = "select * from Address_Detail"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        SelectString = "select " & colstring & " from Address_Detail"
    End Function

    Public Shared Function UpdateString() As String
        UpdateString = "update Address_Detail set "
    End Function

    Public Shared Function DeleteString() As String
        ' The statement has no where clause, so a caller appends one with a leading space, such as
        ' " where id=3"; with nothing appended it applies to every row.
        DeleteString = "delete from Address_Detail"
    End Function

    Public Shared Shadows Function ToString() As String
        ToString = "Address_Detail"
    End Function
End Class
End Namespace
