Imports System.Data.SqlClient

Namespace Fin
'** Fin_AccountMoneyAdjust
'** 描述:用作表名的定义
Public Class AccountMoneyAdjust
    '关键标识
    Public Const id As String = "id"
    ''' <summary>
    ''' The brackets are needed because Date is a Visual Basic keyword; the stored text is just
    ''' Date.
    ''' </summary>
    Public Const [Date] As String = "Date"
    ''' <summary>
    ''' The From and To sides are separate columns, FromSubCompanyID/FromAccountID and
    ''' ToSubCompanyID/ToAccountID, so a query names each one through its own constant.
    ''' </summary>
    Public Const FromSubCompanyID As String = "FromSubCompanyID"
    Public Const FromAccountID As String = "FromAccountID"
    Public Const ToSubCompanyID As String = "ToSubCompanyID"
    Public Const ToAccountID As String = "ToAccountID"
    Public Const Money As String = "Money"
    Public Const Transactor As String = "Transactor"
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        SelectString = "select * from Fin_AccountMoneyAdjust"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        SelectString = "select " & colstring & " from Fin_AccountMoneyAdjust"
    End Function

    Public Shared Function UpdateString() As String
        UpdateString = "update Fin_AccountMoneyAdjust set "
    End Function

    Public Shared Function DeleteString() As String
        ' There is no where clause; the caller appends one with a leading space, such as " where
        ' id=8", or the statement covers every row.
        DeleteString = "delete from Fin_AccountMoneyAdjust"
    End Function

    Public Shared Shadows Function ToString() As String
        ToString = "Fin_AccountMoneyAdjust"
    End Function
End Class
End Namespace
