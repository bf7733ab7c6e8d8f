Imports System.Data.SqlClient

Namespace Fin
'** Fin_Deposit_Client
'** 描述:用作表名的定义
Public Class Deposit_Client
    '关键标识
    Public Const id As String = "id"
    ''' <summary>
    ''' Date is bracketed because it is a Visual Basic keyword; its value is simply the column name
    ''' Date.
    ''' </summary>
    Public Const [Date] As String = "Date"
    ''' <summary>
    ''' This and the following constants hold Fin_Deposit_Client column names equal to their
    ''' identifiers.
    ''' </summary>
    Public Const BillCode As String = "BillCode"
    Public Const ClientID As String = "ClientID"
    Public Const Money As String = "Money"
    Public Const AccountID As String = "AccountID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const SubjectID As String = "SubjectID"
    Public Const Transactor As String = "Transactor"
    Public Const ChequeCode As String = "ChequeCode"
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"
    Public Const Auditing As String = "Auditing"
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        SelectString = "select * from Fin_Deposit_Client"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' colstring is placed verbatim: "ClientID,Money" yields select ClientID,Money from
        ' Fin_Deposit_Client.
        SelectString = "select " & colstring & " from Fin_Deposit_Client"
    End Function

    Public Shared Function UpdateString() As String
        ' The trailing space lets assignments and a where clause follow directly.
        UpdateString = "update Fin_Deposit_Client set "
    End Function

    Public Shared Function DeleteString() As String
        DeleteString = "delete from Fin_Deposit_Client"
    End Function

    Public Shared Shadows Function ToString() As String
        ' Shared and Shadows: a call on the class returns the table name, while a call through an
        ' Object reference runs Object.ToString.
        ToString = "Fin_Deposit_Client"
    End Function
End Class
End Namespace
