Option Explicit On
Namespace BSC
    ''' <summary>
    ''' Portal user view keyed by ClientID. The class name UserDV also exists in
    ''' renvorix.Database.BSS, so code importing both namespaces must qualify it.
    ''' </summary>
    Public Class UserDV
        ''' <summary>
        ''' id
        ''' </summary>
        ''' <remarks></remarks>
        Public Const id As String = "id"
        ''' <summary>
        ''' ClientID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ClientID As String = "ClientID"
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
        ''' 绑定计算机
        ''' </summary>
        ''' <remarks></remarks>
        Public Const BindingComputer As String = "BindingComputer"
        ''' <summary>
        ''' 允许登陆的计算机编号
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ComputerSN As String = "ComputerSN"
        ''' <summary>
        ''' ClientName
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ClientName As String = "ClientName"
        ''' <summary>
        ''' 联系人
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ClientLinkman As String = "ClientLinkman"
        ''' <summary>
        ''' 电话
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ClientTel As String = "ClientTel"
        ''' <summary>
        ''' ClientNameSpell
        ''' </summary>
        ''' <remarks></remarks>
        Public Const ClientNameSpell As String = "ClientNameSpell"
        ''' <summary>
        ''' 加价折扣
        ''' </summary>
        ''' <remarks></remarks>
        Public Const IncreaseDiscount As String = "IncreaseDiscount"
        ''' <summary>
        ''' 加价模式
        ''' </summary>
        ''' <remarks></remarks>
        Public Const IncreaseDiscountMode As String = "IncreaseDiscountMode"
        ''' <summary>
        ''' RolesName
        ''' </summary>
        ''' <remarks></remarks>
        Public Const RolesName As String = "RolesName"
        ''' <summary>
        ''' 分支机构ID
        ''' </summary>
        ''' <remarks></remarks>
        Public Const SubCompanyID As String = "SubCompanyID"
        ''' <summary>
        ''' 视图名称
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overloads Shared Function [ToString]() As String
            ' Returns the view name. It shares the class name with the BSS view but not the value.
            Return "BSC_UserDV"
        End Function
        ''' <summary>
        ''' 查询员工视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString() As String
            ' Selects every column, PassWord included. Use the column-list overload to leave
            ' columns out.
            Return "select * from BSC_UserDV"
        End Function
        ''' <summary>
        ''' 查询员工视图
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function SelectString(ByVal colstring As String) As String
            ' e.g. SelectString(SN & "," & Name) gives "select SN,Name from BSC_UserDV". Empty or
            ' Nothing gives invalid SQL.
            Return "select " + colstring + " from BSC_UserDV"
        End Function
    End Class
End Namespace
