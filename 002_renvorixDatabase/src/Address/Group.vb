Imports System.Data.SqlClient

Namespace Address
'** Address_Group
'** 描述:用作表名的定义
Public Class Group
    '关键标识
    Public Const id As String = "id"
    ''' <summary>
    ''' These values name the Address_Group columns exactly as written, so they can be spliced into
    ''' the strings built below.
    ''' </summary>
    Public Const Name As String = "Name"
    Public Const ParentID As String = "ParentID"
    Public Const SortID As String = "SortID"
    Public Const KeyName As String = "KeyName"
    Public Const Path As String = "Path"
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        SelectString = "select * from Address_Group"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        SelectString = "select " & colstring & " from Address_Group"
    End Function

    Public Shared Function UpdateString() As String
        ' Ends with a space: appending "Path='1,2' where id=5" gives update Address_Group set
        ' Path='1,2' where id=5.
        UpdateString = "update Address_Group set "
    End Function

    Public Shared Function DeleteString() As String
        DeleteString = "delete from Address_Group"
    End Function

    Public Shared Shadows Function ToString() As String
        ' Shared Shadows hides Object.ToString only for calls made on the class itself; a call
        ' through an Object reference still runs the inherited method.
        ToString = "Address_Group"
    End Function
End Class
End Namespace
