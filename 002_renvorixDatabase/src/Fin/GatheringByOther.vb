Imports System.Data.SqlClient

Namespace Fin
'** Fin_GatheringByOther
'** 描述:用作表名的定义
Public Class GatheringByOther
    '关键标识
    Public Const id As String = "id"
    ''' <summary>
    ''' Date needs brackets as a Visual Basic keyword, while the stored column text is Date.
    ''' </summary>
    Public Const [Date] As String = "Date"                  '日期
    Public Const BillCode As String = "BillCode"            '单据编号
    Public Const Money As String = "Money"                  '回收金额
    ''' <summary>
    ''' This and the other constants without a comment name Fin_GatheringByOther columns, each value
    ''' equal to its identifier.
    ''' </summary>
    Public Const SubjectID As String = "SubjectID"
    Public Const AccountID As String = "AccountID"
    Public Const SubCompanyID As String = "SubCompanyID"    '回收公司
    Public Const ChequeCode As String = "ChequeCode"        '号码
    Public Const Transactor As String = "Transactor"        '经手人 
    Public Const Cause As String = "Cause"                  '原因 
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"            '记录人
    Public Const Auditing As String = "Auditing"            '-1：作废、0：记录、1：复核 
    Public Const PrintTimes As String = "PrintTimes"        '打印次数
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        ' select * returns every column of the table as it currently stands.
        SelectString = "select * from Fin_GatheringByOther"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        SelectString = "select " & colstring & " from Fin_GatheringByOther"
    End Function

    Public Shared Function UpdateString() As String
        ' Appending "PrintTimes=PrintTimes+1 where id=4" gives update Fin_GatheringByOther set
        ' PrintTimes=PrintTimes+1 where id=4.
        UpdateString = "update Fin_GatheringByOther set "
    End Function

    Public Shared Function DeleteString() As String
        DeleteString = "delete from Fin_GatheringByOther"
    End Function

    Public Shared Shadows Function ToString() As String
        ' Callable on the class only in effect; through an Object reference, Object.ToString runs
        ' because this is Shadows, not Overrides.
        ToString = "Fin_GatheringByOther"
    End Function
End Class
End Namespace
