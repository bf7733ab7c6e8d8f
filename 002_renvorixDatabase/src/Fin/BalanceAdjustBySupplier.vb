Imports System.Data.SqlClient

Namespace Fin
'** Fin_BalanceAdjustBySupplier
'** 描述:用作表名的定义
Public Class BalanceAdjustBySupplier
    '关键标识
    Public Const id As String = "id"
    ''' <summary>
    ''' Column names of Fin_BalanceAdjustBySupplier; each value is the identifier's own text.
    ''' </summary>
    Public Const SupplierID As String = "SupplierID"
    Public Const [Date] As String = "Date"
    Public Const Cause As String = "Cause"
    Public Const Money As String = "Money"
    Public Const SubjectID As String = "SubjectID"          '根据“科目管理-应付帐款-*科目建立”每个供应商的帐款调整都登记在各自所对应的科目上
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        ' select * returns every column of the table, whatever columns it has at the time.
        SelectString = "select * from Fin_BalanceAdjustBySupplier"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        SelectString = "select " & colstring & " from Fin_BalanceAdjustBySupplier"
    End Function

    Public Shared Function UpdateString() As String
        ' Trailing space: appending "SubjectID=7 where id=2" gives update
        ' Fin_BalanceAdjustBySupplier set SubjectID=7 where id=2.
        UpdateString = "update Fin_BalanceAdjustBySupplier set "
    End Function

    Public Shared Function DeleteString() As String
        DeleteString = "delete from Fin_BalanceAdjustBySupplier"
    End Function

    Public Shared Shadows Function ToString() As String
        ' As a Shared Shadows member this answers only calls made on the class; through an Object
        ' reference, Object.ToString runs instead.
        ToString = "Fin_BalanceAdjustBySupplier"
    End Function
End Class
End Namespace
