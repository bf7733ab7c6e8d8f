Imports System.Data.SqlClient

Namespace Fin
'** Fin_BalanceAdjustByClient
'** 描述:用作表名的定义
Public Class BalanceAdjustByClient
    '关键标识
    Public Const id As String = "id"
    ''' <summary>
    ''' Constant values are the Fin_BalanceAdjustByClient column names, matching their identifiers
    ''' character for character.
    ''' </summary>
    Public Const ClientID As String = "ClientID"
    Public Const [Date] As String = "Date"
    Public Const Cause As String = "Cause"
    Public Const Money As String = "Money"
    Public Const SubjectID As String = "SubjectID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        SelectString = "select * from Fin_BalanceAdjustByClient"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' Several columns can be passed at once: "ClientID,Money" gives select ClientID,Money from
        ' Fin_BalanceAdjustByClient.
        SelectString = "select " & colstring & " from Fin_BalanceAdjustByClient"
    End Function

    Public Shared Function UpdateString() As String
        ' The prefix ends with a space, so assignments can be appended without adding one.
        UpdateString = "update Fin_BalanceAdjustByClient set "
    End Function

    Public Shared Function DeleteString() As String
        DeleteString = "delete from Fin_BalanceAdjustByClient"
    End Function

    Public Shared Shadows Function ToString() As String
        ' Returns the same table name embedded in the four strings above, so a rename touches all
        ' five places.
        ToString = "Fin_BalanceAdjustByClient"
    End Function
End Class
End Namespace
