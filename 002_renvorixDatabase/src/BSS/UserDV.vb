Option Explicit On
Namespace BSS
    ''' <summary>
    ''' Portal user view keyed by SupplierID. It has the same class name as the BSC view, so imports
    ''' of both namespaces need qualified names.
    ''' </summary>
    Public Class UserDV
        ''' <summary>
        ''' id
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' 供应商编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SupplierID As String = "SupplierID"
        ''' <summary>
        ''' SN
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SN As String = "SN"
        ''' <summary>
        ''' 员工
        ''' </summary>
        ''' <remarks></remarks>
        Public Const Name As String = "Name"
        ''' <summary>
        ''' PassWord
        ''' </summary>
        ''' <remarks></remarks>
        Public Const PassWord As String = "PassWord"
        ''' <summary>
        ''' 组
        ''' </summary>
        ''' <remarks></remarks>
        Public Const GroupID As String = "GroupID"
        ''' <summary>
        ''' 角色
        ''' </summary>
        ''' <remarks></remarks>
        Public Const RolesID As String = "RolesID"
        ''' <summary>
        ''' 允许登陆
        ''' </summary>
        ''' <remarks></remarks>
        Public Const LoginEnable As String = "LoginEnable"
        ''' <summary>
        ''' 供应商名称
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SupplierName As String = "SupplierName"
        ''' <summary>
        ''' 供应商名称拼音
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SupplierNameSpell As String = "SupplierNameSpell"
        ''' <summary>
        ''' 角色名称
        ''' </summary>
        ''' <remarks></remarks>
        Public Const RolesName As String = "RolesName"
        ''' <summary>
        ''' 视图名称
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overloads Shared Function [ToString]() As String
            ' Returns the view name, which differs from the BSC one only in prefix.
            Return "BSS_UserDV"
        End Function
        ''' <summary>
        ''' 查询员工视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Unfiltered select including PassWord. Append a where clause with a leading space.
            Return "select * from BSS_UserDV"
        End Function
        ''' <summary>
        ''' 查询员工视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' The column list passes through unchanged. Empty input gives invalid SQL.
            Return "select " + colstring + " from BSS_UserDV"
        End Function
    End Class
End Namespace
