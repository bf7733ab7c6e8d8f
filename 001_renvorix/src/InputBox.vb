''' <summary>
''' 输入框
''' </summary>
''' <remarks></remarks>
Public Class InputBox

#Region "Public Variables"

    ''' <summary>
    ''' Empty strings here mean "not set": ShowDialog keeps the form's own caption when Title is
    ''' empty and applies no mask when PasswordChar is empty.
    ''' </summary>
    Dim t_Prompt As String = ""
    Dim t_DefaultResponse As String = ""
    Dim t_Title As String = ""
    Dim t_isMultiline As Boolean = False
    Dim t_ValidateNull As Boolean = False
    Dim t_NullTitle As String = ""
    ''' <summary>
    ''' Written only when the dialog ends with OK, so after a cancel it still holds the previous
    ''' result, or the empty string if there was none.
    ''' </summary>
    Dim t_ReturnValue As String = ""
    ''' <summary>
    ''' Kept as a String but only its first character is used; ShowDialog turns it into a Char.
    ''' </summary>
    Dim t_PasswordChar As String = ""
    Dim t_InputType As InputTypes = InputTypes.String
#End Region

#Region "Public Propeties"

    ''' <summary>
    ''' 相对于一个输入数据的提示信息
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Prompt() As String
        Get
            Return t_Prompt
        End Get
        Set(ByVal value As String)
            t_Prompt = value
        End Set
    End Property
    ''' <summary>
    ''' 获取或设置该对象的本身的默认值
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DefaultResponse() As String
        Get
            Return t_DefaultResponse
        End Get
        Set(ByVal value As String)
            t_DefaultResponse = value
        End Set
    End Property
    ''' <summary>
    ''' 获取或者设置对对象的标题
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Title() As String
        Get
            Return t_Title
        End Get
        Set(ByVal value As String)
            t_Title = value
        End Set
    End Property
    ''' <summary>
    ''' 获取或者设置是否处于多行状态
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property isMultiline() As Boolean
        Get
            Return t_isMultiline
        End Get
        Set(ByVal value As Boolean)
            t_isMultiline = value
        End Set
    End Property
    ''' <summary>
    ''' 获取或者设置是否需要确认该值的类型不能为空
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
    ''' 获取或者设置检查出输入值为空时的提示信息
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property NullTitle() As String
        Get
            ' Passed through unchanged; when it is empty the form supplies its own default
            ' message.
            Return t_NullTitle
        End Get
        Set(ByVal value As String)
            t_NullTitle = value
        End Set
    End Property
    ''' <summary>
    ''' 获取或者设置返回的值
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ReturnValue() As String
        Get
            Return t_ReturnValue
        End Get
        Set(ByVal value As String)
            t_ReturnValue = value
        End Set
    End Property
    ''' <summary>
    ''' 获取或者设置输入框是否是密码验证框若是，则用该标识代替输入时显示的内容
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PasswordChar() As String
        Get
            Return t_PasswordChar
        End Get
        Set(ByVal value As String)
            t_PasswordChar = value
        End Set
    End Property

    ''' <summary>
    ''' 获取或者设置输入的类型
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property InputType() As InputTypes
        Get
            Return t_InputType
        End Get
        Set(ByVal value As InputTypes)
            t_InputType = value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' 以指定的输入要求和标题弹出处理框
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ShowDialog() As DialogResult
        ' Builds a new form on each call, copies these settings into it, shows it modally and
        ' disposes it before returning, so the form never outlives the call and only ReturnValue
        ' carries the text out.
        Dim Frm As New FrmInputBox
        If Title <> "" Then
            Frm.Text = Title
        End If
        ' Multiline mode clears the accept and cancel buttons so Enter and Esc are not sent to OK
        ' and Cancel, then gives the text box a vertical scroll bar and lets the window be
        ' resized, minimized and maximized.
        If isMultiline = True Then
            Frm.AcceptButton = Nothing
            Frm.CancelButton = Nothing
            Frm.KeyPreview = False
            Frm.TextBox1.Multiline = True
            Frm.TextBox1.ScrollBars = ScrollBars.Vertical
            ' A fixed height in pixels for multiline mode; the width stays at the form's own size.
            Frm.Height = 372
            Frm.FormBorderStyle = FormBorderStyle.Sizable
            Frm.MinimizeBox = True
            Frm.MaximizeBox = True
        Else
            ' Single-line mode wires Enter to Button1 and Esc to Button2, so Enter runs the same
            ' checks as clicking OK.
            Frm.KeyPreview = True
            Frm.AcceptButton = Frm.Button1
            Frm.CancelButton = Frm.Button2
            Frm.TextBox1.Multiline = False
        End If
        ' These must be copied before ShowDialog, because the form reads InputType, ValidateNull
        ' and NullTitle only when OK is clicked.
        Frm.InputType = InputType
        Frm.Label1.Text = Prompt
        Frm.TextBox1.Text = DefaultResponse
        Frm.ValidateNull = ValidateNull
        Frm.NullTitle = NullTitle
        If PasswordChar <> "" Then
            ' CChar keeps the first character, so "*#" masks input with '*'.
            Frm.TextBox1.PasswordChar = CChar(PasswordChar)
        End If
        ' Any result other than OK, including closing through the title bar, ends up as Cancel;
        ' the text is copied before Dispose because the form is gone afterwards.
        If Frm.ShowDialog = DialogResult.OK Then
            ReturnValue = Frm.TextBox1.Text
            Frm.Dispose()
            Return DialogResult.OK
        End If
        Frm.Dispose()
        Return DialogResult.Cancel
    End Function
    ''' <summary>
    ''' 指定输入的类型
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum InputTypes
        ''' <summary>
        ''' DateTime makes the form check the text with IsDate, Numeric with IsNumeric, and String
        ''' accepts any text; String is the default.
        ''' </summary>
        DateTime = 0
        [String] = 1
        Numeric = 2
    End Enum
#End Region

End Class
