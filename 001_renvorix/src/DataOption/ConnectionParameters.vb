' Holds the server address, user name, password, database name and a numeric key used for database
' connection settings, and notifies listeners when any of them actually changes. Each setter
' compares the new value with the stored one and raises ConnectionParameterChanged only when they
' differ, so assigning the same value again fires nothing.
Namespace DataOption
''' <summary>
''' 用于设置数据库访问原件的访问数据库的相关连接字符串信息
''' </summary>
Public Class ConnectionParameters

    ''' <summary>
    ''' Backing fields start as empty strings and 0, so the getters return "" rather than Nothing
    ''' until a caller stores something else.
    ''' </summary>
    Private t_ServerAddress As String = ""
    Private t_UserName As String = ""
    Private t_PassWord As String = ""
    Private t_DatabaseName As String = ""
    Private t_NetKey As Long = 0
    ''' <summary>
    ''' 获取或设置服务器地址(包含端口)
    ''' </summary>
    ''' <value>需要访问的服务器地址</value>
    ''' <remarks>格式如:192.168.10.169,1433;数据类型为String</remarks>
    Public Property ServerAddress() As String
        Get
            Return t_ServerAddress
        End Get
        Set(ByVal value As String)

            ' VB string comparison treats Nothing as equal to "", so assigning Nothing while the
            ' field is "" stores nothing and raises no event.
            If t_ServerAddress <> value Then
                t_ServerAddress = value
                ' The event carries no arguments, so handlers must read the properties themselves
                ' to learn which value changed.
                RaiseEvent ConnectionParameterChanged()
            End If

        End Set
    End Property

    ''' <summary>
    ''' 获取或设置数据库访问用户名
    ''' </summary>
    Public Property UserName() As String
        Get
            Return t_UserName
        End Get
        Set(ByVal value As String)

            If t_UserName <> value Then
                t_UserName = value
                RaiseEvent ConnectionParameterChanged()
            End If

        End Set
    End Property
    ''' <summary>
    ''' 获取或设置数据库访问用户密码
    ''' </summary>
    Public Property PassWord() As String
        Get
            Return t_PassWord
        End Get
        Set(ByVal value As String)

            If t_PassWord <> value Then
                t_PassWord = value
                RaiseEvent ConnectionParameterChanged()
            End If

        End Set
    End Property
    ''' <summary>
    ''' 获取或设置访问的数据库名称
    ''' </summary>
    Public Property DatabaseName() As String
        Get
            Return t_DatabaseName
        End Get
        Set(ByVal value As String)

            If t_DatabaseName <> value Then
                t_DatabaseName = value
                RaiseEvent ConnectionParameterChanged()
            End If

        End Set
    End Property
    ''' <summary>
    ''' 获取或设置登录识别代码
    ''' </summary>
    Public Property NetKey() As Long
        Get
            Return t_NetKey
        End Get
        Set(ByVal value As Long)

            ' This uses the same compare-then-raise rule as the string properties, so setting 5
            ' twice in a row raises the event only once.
            If t_NetKey <> value Then
                t_NetKey = value
                RaiseEvent ConnectionParameterChanged()
            End If

        End Set
    End Property
    ''' <summary>
    ''' 链接参数发生变化时发生
    ''' </summary>
    Public Event ConnectionParameterChanged()

End Class

End Namespace
