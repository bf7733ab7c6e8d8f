Namespace DataOption
''' <summary>
''' 数据库连接参数的编辑控件，参数存放在 apc 的 connectionStrings 分组
''' </summary>
Public Class ConnectionConfigControl
    ''' <summary>
    ''' Edits the five connection parameters kept in the connectionStrings group of the AppConfig
    ''' assigned to apc, and builds a SuperOption from them. Read copies the stored values into the
    ''' combo box and four text boxes. Write copies them back but does not save the file.
    ''' GetDataOption reads from apc, not from the screen, so edits show up there only after Write.
    ''' apc must be set before any of these three methods, because each one dereferences it without
    ''' a check. The database type is stored as the combo box index, not as a name.
    ''' </summary>
    Private Const GroupName As String = "connectionStrings"

    Public Sub New()
        InitializeComponent()
        ' Enum.GetNames returns the names in order of their underlying values, so an index matches
        ' the enum value only when the values run 0, 1, 2 and so on.
        CB_DatabaseType.Items.AddRange([Enum].GetNames(GetType(SuperOption.DatabaseTypes)))
        CB_DatabaseType.SelectedIndex = 0
    End Sub

    Private t_apc As AppConfig = Nothing
    ''' <summary>
    ''' 读写连接参数的配置文件
    ''' </summary>
    Public Property apc() As AppConfig
        Get
            Return t_apc
        End Get
        Set(ByVal value As AppConfig)
            t_apc = value
        End Set
    End Property

    Private t_LineHeight As Integer = 0
    ''' <summary>
    ''' 各行之间的垂直间距
    ''' </summary>
    Public Property LineHeight() As Integer
        Get
            Return t_LineHeight
        End Get
        Set(ByVal value As Integer)
            t_LineHeight = value
            Dim Fields() As Control = {CB_DatabaseType, TB_ServerAddress, TB_UserName, TB_PassWord, TB_DatabaseName}
            Dim Labels() As Label = {Label1, Label2, Label3, Label4, Label5}
            For i As Integer = 0 To Fields.Length - 1
                ' Stacks the rows from the top with a gap of LineHeight. For example, fields 21
                ' pixels high with LineHeight 6 get tops 0, 27, 54, 81 and 108.
                Fields(i).Top = i * (Fields(i).Height + value)
                ' Centres each label on its field with integer division. A 21-pixel field and a
                ' 13-pixel label give (21 - 13) \ 2 = 4, so the label sits 4 pixels below the
                ' field's top.
                Labels(i).Top = Fields(i).Top + (Fields(i).Height - Labels(i).Height) \ 2
            Next
        End Set
    End Property

    ''' <summary>
    ''' 从 apc 读取连接参数到界面
    ''' </summary>
    Public Sub Read()
        ' A missing or unconvertible value gives index 0, the first type. A stored index past the
        ' last item makes WinForms throw ArgumentOutOfRangeException.
        CB_DatabaseType.SelectedIndex = apc.GetValue(GroupName, "DatabaseType", PublicMethod.DataTypes.Integer, 0)
        TB_ServerAddress.Text = apc.GetValue(GroupName, "ServerAddress")
        TB_UserName.Text = apc.GetValue(GroupName, "UserName")
        TB_PassWord.Text = apc.GetValue(GroupName, "PassWord")
        TB_DatabaseName.Text = apc.GetValue(GroupName, "DatabaseName")
    End Sub

    ''' <summary>
    ''' 把界面上的连接参数写回 apc，由调用者保存文件
    ''' </summary>
    Public Sub Write()
        apc.SetValue(GroupName, "DatabaseType", CB_DatabaseType.SelectedIndex)
        apc.SetValue(GroupName, "ServerAddress", TB_ServerAddress.Text)
        apc.SetValue(GroupName, "UserName", TB_UserName.Text)
        apc.SetValue(GroupName, "PassWord", TB_PassWord.Text)
        apc.SetValue(GroupName, "DatabaseName", TB_DatabaseName.Text)
    End Sub

    ''' <summary>
    ''' 按 apc 中保存的连接参数新建数据库对象
    ''' </summary>
    Public Function GetDataOption() As SuperOption
        Dim dp As New SuperOption
        ' The stored index is assigned to the enum-typed property, so the index and the enum value
        ' must agree as noted at the constructor.
        dp.DatabaseType = apc.GetValue(GroupName, "DatabaseType", PublicMethod.DataTypes.Integer, 0)
        dp.ConnectionParameter.ServerAddress = apc.GetValue(GroupName, "ServerAddress")
        dp.ConnectionParameter.UserName = apc.GetValue(GroupName, "UserName")
        dp.ConnectionParameter.PassWord = apc.GetValue(GroupName, "PassWord")
        dp.ConnectionParameter.DatabaseName = apc.GetValue(GroupName, "DatabaseName")
        Return dp
    End Function
End Class
End Namespace
