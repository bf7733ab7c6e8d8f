Imports System.Data.SqlClient

Namespace Fin
'** Fin_BalanceAdjustByWuLiuCompany
'** 描述:用作表名的定义
Public Class BalanceAdjustByWuLiuCompany
    '关键标识
    Public Const id As String = "id"                '自动增长编号
    ''' <summary>
    ''' Each value equals its identifier and is used as a Fin_BalanceAdjustByWuLiuCompany column
    ''' name in built SQL.
    ''' </summary>
    Public Const CompanyID As String = "CompanyID"
    ''' <summary>
    ''' Brackets are required because Date is a Visual Basic keyword; the value stays the plain
    ''' column name.
    ''' </summary>
    Public Const [Date] As String = "Date"
    Public Const Cause As String = "Cause"
    Public Const Money As String = "Money"
    Public Const SubjectID As String = "SubjectID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        SelectString = "select * from Fin_BalanceAdjustByWuLiuCompany"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' Example: SelectString("CompanyID,Money") returns select CompanyID,Money from
        ' Fin_BalanceAdjustByWuLiuCompany.
        SelectString = "select " & colstring & " from Fin_BalanceAdjustByWuLiuCompany"
    End Function

    Public Shared Function UpdateString() As String
        UpdateString = "update Fin_BalanceAdjustByWuLiuCompany set "
    End Function

    Public Shared Function DeleteString() As String
        ' The caller must append a where clause with a leading space; the returned text alone
        ' applies to every row.
        DeleteString = "delete from Fin_BalanceAdjustByWuLiuCompany"
    End Function

    Public Shared Shadows Function ToString() As String
        ToString = "Fin_BalanceAdjustByWuLiuCompany"
    End Function
End Class
End Namespace
