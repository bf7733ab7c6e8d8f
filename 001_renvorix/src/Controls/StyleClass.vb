' Holds the look of a button in three states (normal, mouse-over and pressed) as plain get/set
' pairs over private fields. Each state has four colors (begin, end, middle begin, middle end),
' and there is also an image per state, a paint angle, a paint ratio, two text colors and a border
' color. The class never paints and raises no change events, so a caller must read the properties
' again after changing them. The only check is on PaintRatio, which refuses values outside 0 to 1.
' The color properties are Overridable, so a subclass can compute a color instead of storing it;
' the image, angle and ratio properties cannot be overridden.
Namespace Controls
    ''' <summary>
    ''' 按钮的样式数据类
    ''' </summary>
    ''' <remarks></remarks>
    Public Class StyleClass

#Region "Variables"

        ''' <summary>
        ''' Every default color uses alpha 255, so it is fully opaque; the normal begin and end
        ''' defaults differ, while the two normal middle colors share one value.
        ''' </summary>
        Private t_NormalBeginColor As Color = Color.FromArgb(255, 245, 244, 242)

        Private t_NormalEndColor As Color = Color.FromArgb(255, 212, 208, 200)

        Private t_NormalMiddleBeginColor As Color = Color.FromArgb(255, 234, 232, 228)

        Private t_NormalMiddleEndColor As Color = Color.FromArgb(255, 234, 232, 228)

        ''' <summary>
        ''' All four mouse-over colors start as the same value, so they look the same until a caller
        ''' sets at least one of them.
        ''' </summary>
        Private t_MouseOverBeginColor As Color = Color.FromArgb(255, 182, 189, 210)

        Private t_MouseOverEndColor As Color = Color.FromArgb(255, 182, 189, 210)

        Private t_MouseOverMiddleBeginColor As Color = Color.FromArgb(255, 182, 189, 210)

        Private t_MouseOverMiddleEndColor As Color = Color.FromArgb(255, 182, 189, 210)

        ''' <summary>
        ''' All four pressed-state colors also start equal, and darker than the mouse-over ones.
        ''' </summary>
        Private t_SelectedBeginColor As Color = Color.FromArgb(255, 133, 146, 181)

        Private t_SelectedEndColor As Color = Color.FromArgb(255, 133, 146, 181)

        Private t_SelectedMiddleBeginColor As Color = Color.FromArgb(255, 133, 146, 181)

        Private t_SelectedMiddleEndColor As Color = Color.FromArgb(255, 133, 146, 181)

        ''' <summary>
        ''' All three images start as Nothing, so a caller must check for Nothing before drawing
        ''' one; this field states that explicitly and the next two get it by default.
        ''' </summary>
        Private t_NormalImage As Image = Nothing

        Private t_SelectedImage As Image

        Private t_MouseOverImage As Image

        ''' <summary>
        ''' Stored in whatever unit the caller uses; no range is enforced, so any Single, negative
        ''' or above 360, is kept as given.
        ''' </summary>
        Private t_PaintAngle As Single = 90

        ''' <summary>
        ''' The default of 0.5 lies inside the 0 to 1 range that the PaintRatio setter enforces, so
        ''' the field is valid before any set.
        ''' </summary>
        Private t_PaintRatio As Single = 0.5

        ''' <summary>
        ''' Text colors for the normal and pressed states are kept apart but both start black.
        ''' </summary>
        Private t_SelectedTextColor As Color = Color.Black

        Private t_TextColor As Color = Color.Black

        ''' <summary>
        ''' Opaque dark blue by default; like the other colors, it is not tied to any state.
        ''' </summary>
        Private t_BorderColor As Color = Color.FromArgb(255, 10, 36, 106)
#End Region

#Region "Properties"

        ''' <summary>
        ''' 普通状态时的初始颜色
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property NormalBeginColor() As Color
            Get
                Return t_NormalBeginColor
            End Get
            Set(ByVal value As Color)
                ' Stored as given with no check; this holds for every color setter in the class.
                t_NormalBeginColor = value
            End Set
        End Property

        ''' <summary>
        ''' 普通状态时的最终颜色
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property NormalEndColor() As Color
            Get
                Return t_NormalEndColor
            End Get
            Set(ByVal value As Color)
                t_NormalEndColor = value
            End Set
        End Property

        ''' <summary>
        ''' 普通状态起6点钟方向的颜色
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property NormalMiddleBeginColor() As Color
            Get
                Return t_NormalMiddleBeginColor
            End Get
            Set(ByVal value As Color)
                t_NormalMiddleBeginColor = value
            End Set
        End Property

        ''' <summary>
        ''' 普通状态时起12点钟方向的颜色
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property NormalMiddleEndColor() As Color
            Get
                Return t_NormalMiddleEndColor
            End Get
            Set(ByVal value As Color)
                t_NormalMiddleEndColor = value
            End Set
        End Property

        ''' <summary>
        ''' 高亮状态时下半部分时的初始颜色
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property MouseOverBeginColor() As Color
            Get
                Return t_MouseOverBeginColor
            End Get

            Set(ByVal value As Color)
                t_MouseOverBeginColor = value
            End Set
        End Property

        ''' <summary>
        ''' 高亮状态时下半部分时的最终颜色
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property MouseOverEndColor() As Color
            Get
                Return t_MouseOverEndColor
            End Get

            Set(ByVal value As Color)
                t_MouseOverEndColor = value
            End Set
        End Property

        ''' <summary>
        ''' 在高亮状态从上往下数半部分时从开始，完成部分的颜色
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property MouseOverMiddleBeginColor() As Color
            Get
                Return t_MouseOverMiddleBeginColor
            End Get

            Set(ByVal value As Color)
                t_MouseOverMiddleBeginColor = value
            End Set
        End Property

        ''' <summary>
        ''' 在高亮状态从上往下数半部分是最后半部分的颜色
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property MouseOverMiddleEndColor() As Color
            Get
                Return t_MouseOverMiddleEndColor
            End Get

            Set(ByVal value As Color)
                t_MouseOverMiddleEndColor = value
            End Set
        End Property

        ''' <summary>
        ''' 被按下状态时下半部分初始的颜色
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property SelectedBeginColor() As Color
            Get
                Return t_SelectedBeginColor
            End Get

            Set(ByVal value As Color)
                t_SelectedBeginColor = value
            End Set
        End Property

        ''' <summary>
        ''' 被按下状态时下半部分的最终颜色
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property SelectedEndColor() As Color
            Get
                Return t_SelectedEndColor
            End Get

            Set(ByVal value As Color)
                t_SelectedEndColor = value
            End Set
        End Property

        ''' <summary>
        ''' 被按下状态时从上往下数Ratio比例时，开始部分的色彩
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property SelectedMiddleBeginColor() As Color
            Get
                Return t_SelectedMiddleBeginColor
            End Get

            Set(ByVal value As Color)
                t_SelectedMiddleBeginColor = value
            End Set
        End Property

        ''' <summary>
        ''' 被按下状态时从上往下数Ratio比例时，结束部分的色彩
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property SelectedMiddleEndColor() As Color
            Get
                Return t_SelectedMiddleEndColor
            End Get

            Set(ByVal value As Color)
                t_SelectedMiddleEndColor = value
            End Set
        End Property

        ''' <summary>
        ''' 指定在按钮上显示的图片
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property NormalImage() As Image
            Get
                Return t_NormalImage
            End Get

            Set(ByVal Value As Image)
                ' Only the reference is kept, so the caller keeps ownership of the Image and must
                ' not dispose it while a button still uses this style.
                t_NormalImage = Value
            End Set
        End Property

        ''' <summary>
        ''' 指定在按钮被选中时的图片
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property SelectedImage() As Image
            Get
                Return t_SelectedImage
            End Get

            Set(ByVal Value As Image)
                t_SelectedImage = Value
            End Set
        End Property

        ''' <summary>
        ''' 指定按钮在处于高亮状态时应显示的图片
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property MouseOverImage() As Image
            Get
                Return t_MouseOverImage
            End Get

            Set(ByVal Value As Image)
                t_MouseOverImage = Value
            End Set
        End Property

        ''' <summary>
        ''' 获取或者设置笔刷需转动的角度
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property PaintAngle() As Single
            Get
                Return t_PaintAngle
            End Get
            Set(ByVal Value As Single)
                ' Unlike PaintRatio, the angle has no range check.
                t_PaintAngle = Value
            End Set
        End Property

        ''' <summary>
        ''' 获取或设置当按钮被按下时，笔刷所要画的宽度
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Property PaintRatio() As Single
            Get
                Return t_PaintRatio
            End Get

            Set(ByVal Value As Single)

                ' The bounds are inclusive, so 0 and 1 are both accepted; for example 1.5 or -0.1
                ' throws ArgumentException and the stored ratio keeps its old value.
                If (Value < 0 OrElse Value > 1) Then Throw New ArgumentException("value not 0 between 1")

                ' Reached only after the range check passes, so the field always stays within 0 to
                ' 1.
                t_PaintRatio = Value
            End Set
        End Property

        ''' <summary>
        ''' 获取或者设置按钮于被按下时文字的色彩
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property SelectedTextColor() As Color
            Get
                Return t_SelectedTextColor
            End Get
            Set(ByVal value As Color)
                t_SelectedTextColor = value
            End Set
        End Property

        ''' <summary>
        ''' 获取或者设置按钮在处于普通状态时文字的色彩
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property TextColor() As Color
            Get
                Return t_TextColor
            End Get
            Set(ByVal value As Color)
                t_TextColor = value
            End Set
        End Property

        ''' <summary>
        ''' 获取或者设置按钮所画的边框的色彩
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Overridable Property BorderColor() As Color
            Get
                ' A subclass that overrides this getter changes the border color for every reader
                ' without touching the field.
                Return t_BorderColor
            End Get
            Set(ByVal value As Color)
                t_BorderColor = value
            End Set
        End Property

#End Region

    End Class
End Namespace
