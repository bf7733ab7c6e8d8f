Imports System.Data.SqlClient

Namespace Fin
'** Fin_AccountBalanceAdjust
'** 描述:用作表名的定义
Public Class AccountBalanceAdjust
    '关键标识
    Public Const id As String = "id"                '自动增长编号
    ''' <summary>
    ''' Date is a Visual Basic keyword, so the identifier needs brackets; the value is still the
    ''' plain column name Date.
    ''' </summary>
    Public Const [Date] As String = "Date"
    Public Const Cause As String = "Cause"
    Public Const Money As String = "Money"
    Public Const SubCompanyID As String = "SubCompanyID"         '公司
    Public Const AccountID As String = "AccountID"
    Public Const Transactor As String = "Transactor"
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        SelectString = "select * from Fin_AccountBalanceAdjust"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' Example: SelectString(AccountBalanceAdjust.Money) returns select Money from
        ' Fin_AccountBalanceAdjust.
        SelectString = "select " & colstring & " from Fin_AccountBalanceAdjust"
    End Function

    Public Shared Function UpdateString() As String
        ' The trailing space makes UpdateString() & "Money=100 where id=1" yield update
        ' Fin_AccountBalanceAdjust set Money=100 where id=1.
        UpdateString = "update Fin_AccountBalanceAdjust set "
    End Function

    Public Shared Function DeleteString() As String
        DeleteString = "delete from Fin_AccountBalanceAdjust"
    End Function

    Public Shared Shadows Function ToString() As String
        ' Being Shared and Shadows rather than Overrides, this runs only when called on the class;
        ' an Object reference still reaches Object.ToString.
        ToString = "Fin_AccountBalanceAdjust"
    End Function
End Class
End Namespace
