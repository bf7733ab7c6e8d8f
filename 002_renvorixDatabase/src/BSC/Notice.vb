Imports System.Data.SqlClient

Namespace BSC
'** BSC_Notice
'** 描述:用作表名的定义
Public Class Notice
    '关键标识
    Public Const id As String = "id"
    ''' <summary>
    ''' Column-name constants for BSC_Notice, each holding text identical to its identifier.
    ''' </summary>
    Public Const Title As String = "Title"
    Public Const CreateTime As String = "CreateTime"
    Public Const SortID As String = "SortID"
    Public Const isTop As String = "isTop" '是否置顶
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        ' select * returns every BSC_Notice column, so a column added to the table appears in the
        ' result without any change here.
        SelectString = "select * from BSC_Notice"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' The argument is copied as is between select and from: SelectString(Notice.Title) gives
        ' select Title from BSC_Notice.
        SelectString = "select " & colstring & " from BSC_Notice"
    End Function

    Public Shared Function UpdateString() As String
        UpdateString = "update BSC_Notice set "
    End Function

    Public Shared Function DeleteString() As String
        DeleteString = "delete from BSC_Notice"
    End Function

    Public Shared Shadows Function ToString() As String
        ToString = "BSC_Notice"
    End Function
End Class
End Namespace
