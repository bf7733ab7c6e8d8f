Imports System.Data.SqlClient

Namespace Fin
'** Fin_GatheringByMember
'** 描述:用作表名的定义
Public Class GatheringByMember
    '关键标识
    Public Const id As String = "id"
    ''' <summary>
    ''' Brackets are required because Date is a Visual Basic keyword; the value is the plain column
    ''' name.
    ''' </summary>
    Public Const [Date] As String = "Date"
    Public Const BillCode As String = "BillCode"
    ''' <summary>
    ''' BeforeMoney and Money are separate columns; nothing here relates them, so any arithmetic
    ''' between them is written by the caller into its SQL.
    ''' </summary>
    Public Const BeforeMoney As String = "BeforeMoney"
    Public Const Money As String = "Money"
    Public Const MemberID As String = "MemberID"
    Public Const MemberType As String = "MemberType"
    Public Const SubjectID As String = "SubjectID"      '科目
    Public Const AccountID As String = "AccountID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const GatheringType As String = "GatheringType"
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"
    Public Const Auditing As String = "Auditing"
    '返回表名或查询字符串的方法
    Public Shared Function SelectString() As String
        SelectString = "select * from Fin_GatheringByMember"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' Example: "MemberID,Money" yields select MemberID,Money from Fin_GatheringByMember.
        SelectString = "select " & colstring & " from Fin_GatheringByMember"
    End Function

    Public Shared Function UpdateString() As String
        UpdateString = "update Fin_GatheringByMember set "
    End Function

    Public Shared Function DeleteString() As String
        ' The caller appends a where clause with a leading space; without one the text applies to
        ' every row.
        DeleteString = "delete from Fin_GatheringByMember"
    End Function

    Public Shared Shadows Function ToString() As String
        ' Shared Shadows affects only calls made on the class; an Object reference still uses
        ' Object.ToString.
        ToString = "Fin_GatheringByMember"
    End Function
End Class
End Namespace
