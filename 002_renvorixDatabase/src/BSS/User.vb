Imports System.Data.SqlClient

Namespace BSS
'** BSS_User
'** 描述:用作表名的定义
Public Class User
    '关键标识
    Public Const id As String = "id"            '用户标识
    ''' <summary>
    ''' SupplierID takes the place of the ClientID constant in BSC.User; every other constant in
    ''' this class also appears there with the same value.
    ''' </summary>
    Public Const SupplierID As String = "SupplierID"
    Public Const SN As String = "SN"                '工号
    Public Const Name As String = "Name"            '用户名
    Public Const PassWord As String = "PassWord"        '密码
    Public Const GroupID As String = "GroupID"          '所属用户组
    Public Const RolesID As String = "RolesID"          '所属角色集合，格式(1,2,3)    !!!废弃 修改为：一个用户只能属于一个角色
    Public Const LoginEnable As String = "LoginEnable"      '是否允许登陆
    '返回表名或查询字符串的方法

    Public Shared Function SelectString() As String
        SelectString = "select * from BSS_User"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' BSC and BSS both declare a class named User, so code that imports both namespaces must
        ' qualify which User builds its SQL, or the name is ambiguous.
        SelectString = "select " & colstring & " from BSS_User"
    End Function

    Public Shared Function UpdateString() As String
        UpdateString = "update BSS_User set "
    End Function

    Public Shared Function DeleteString() As String
        ' No where clause is included; the caller appends one, starting with a space.
        DeleteString = "delete from BSS_User"
    End Function

    Public Shared Shadows Function ToString() As String
        ToString = "BSS_User"
    End Function
End Class
End Namespace
