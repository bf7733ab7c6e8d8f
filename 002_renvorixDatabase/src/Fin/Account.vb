Imports System.Data.SqlClient

Namespace Fin
'** Fin_Account
'** 描述:用作表名的定义
Public Class Account
    '关键标识
    Public Const id As String = "id"
    ''' <summary>
    ''' Column names of Fin_Account, each stored as text identical to its identifier.
    ''' </summary>
    Public Const Name As String = "Name"
    Public Const Bank As String = "Bank"
    Public Const Accounts As String = "Accounts"
    Public Const Remark As String = "Remark"
    Public Const SubCompanyID As String = "SubCompanyID"
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        ' Each function builds its string only from literals and its argument, with no shared
        ' state, so calls can be made in any order.
        SelectString = "select * from Fin_Account"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        SelectString = "select " & colstring & " from Fin_Account"
    End Function

    Public Shared Function UpdateString() As String
        UpdateString = "update Fin_Account set "
    End Function

    Public Shared Function DeleteString() As String
        ' A where clause must be appended with a leading space; the bare text applies to every
        ' row.
        DeleteString = "delete from Fin_Account"
    End Function

    Public Shared Shadows Function ToString() As String
        ToString = "Fin_Account"
    End Function
End Class
End Namespace
