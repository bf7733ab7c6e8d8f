''' <summary>
''' Modal text-entry dialog that checks its input before closing with OK. Button1 rejects an empty
''' TextBox1 when ValidateNull is set, showing NullTitle, which falls back to a built-in message
''' when empty, through My.MyDB.MsgBoxErr. It then checks the text with IsDate or IsNumeric
''' according to InputType; String skips this check. Only if all checks pass does it set
''' DialogResult OK and close; on any failure the form stays open. Button2 closes with Cancel. Load
''' switches TextBox1 to half-width IME mode and ignores any error, so the properties must be set
''' before the form is shown.
''' </summary>
Friend Class FrmInputBox
#Region "Construc"
    '''<summary>
    ''' 创建一个输入框窗体的新实例
    '''</summary>
    '''<remarks></remarks>
    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub
#End Region

#Region "Variables"
    ''' <summary>
    ''' 获取或者设置是否验证该值不能为空
    ''' </summary>
    ''' <remarks></remarks>
    Dim t_ValidateNull As Boolean
    ''' <summary>
    ''' 当该值被验证为空时的提示信息
    ''' </summary>
    ''' <remarks></remarks>
    Dim t_NullTitle As String = ""
    ''' <summary>
    ''' 获取或者设置该输入框所接受的输入类型
    ''' </summary>
    ''' <remarks></remarks>
    Private t_InputType As InputBox.InputTypes = InputBox.InputTypes.String
#End Region

#Region "Properties"
    ''' <summary>
    ''' 获取或者设置是否验证该值不能为空
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ValidateNull() As Boolean
        Get
            Return t_ValidateNull
        End Get
        Set(ByVal value As Boolean)
            t_ValidateNull = value
        End Set
    End Property
    ''' <summary>
    ''' 当该值被验证为空时的提示信息
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NullTitle() As String
        Get
            If t_NullTitle = "" Then
                Return "值不能为空！！"
            Else
                Return t_NullTitle
            End If
        End Get
        Set(ByVal value As String)
            t_NullTitle = value
        End Set
    End Property
    ''' <summary>
    ''' 获取或者设置该输入框所接受的输入类型
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property InputType() As InputBox.InputTypes
        Get
            Return t_InputType
        End Get
        Set(ByVal value As InputBox.InputTypes)
            t_InputType = value
        End Set
    End Property
#End Region

#Region "Controls"
    ''' <summary>
    ''' 确定
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ValidateNull = True Then
            If TextBox1.Text = "" Then
                My.MyDB.MsgBoxErr(NullTitle)
                Exit Sub
            End If
        End If
        Select Case InputType
            Case InputBox.InputTypes.DateTime
                If IsDate(TextBox1.Text) = False Then
                    My.MyDB.MsgBoxErr("无效的日期格式！！")
                    Exit Sub
                End If
            Case InputBox.InputTypes.Numeric
                If IsNumeric(TextBox1.Text) = False Then
                    My.MyDB.MsgBoxErr("无效的数据格式！！")
                    Exit Sub
                End If
        End Select
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
    ''' <summary>
    ''' 取消
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub FrmInputBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            TextBox1.ImeMode = ImeMode.OnHalf
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
