Imports System.Data.SqlClient

Namespace Fin
'** Fin_GatheringByWholesale_Detail
'** 描述:用作表名的定义
Public Class GatheringByWholesale_Detail
    '关键标识
    Public Const id As String = "id"
    ''' <summary>
    ''' Only three columns besides id are named here, each value equal to its identifier.
    ''' </summary>
    Public Const Money As String = "Money"              '回收金额
    Public Const SaleBillID As String = "SaleBillID"    '销售票据
    Public Const BillID As String = "BillID"            '回收票据ID
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        SelectString = "select * from Fin_GatheringByWholesale_Detail"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' Example: "SaleBillID,Money" yields select SaleBillID,Money from
        ' Fin_GatheringByWholesale_Detail.
        SelectString = "select " & colstring & " from Fin_GatheringByWholesale_Detail"
    End Function

    Public Shared Function UpdateString() As String
        UpdateString = "update Fin_GatheringByWholesale_Detail set "
    End Function

    Public Shared Function DeleteString() As String
        ' No where clause is included; appending " where BillID=3" limits the delete, and
        ' appending nothing affects every row.
        DeleteString = "delete from Fin_GatheringByWholesale_Detail"
    End Function

    Public Shared Shadows Function ToString() As String
        ToString = "Fin_GatheringByWholesale_Detail"
    End Function
End Class
End Namespace
