' Turns a borderless Windows Forms window into a reusable base form with its own title bar, border
' drawing, edge resizing and a few helper services. Setting ToolBarVisible builds a top panel
' holding a title label, an optional icon box and a tool strip, and switches the form to no border
' and no control box. Only in that state do the Paint, MouseMove and MouseDown handlers draw the
' 4-pixel frame and hand resize or move drags to Windows via SendMessage. Helper methods add
' Enter-to-next-field navigation, typed reads from the Parameter table, lookup of nested controls
' by name and a timer-based delayed close. Outside code is notified through the ExecuteMethoded,
' ExecuteMethod2ed, FormClick and WindowStateChanged events.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Public Class FrmTemplet
#Region "模拟三层窗体顶部代码--DLL注册"
    ''' <summary>
    ''' ANSI SendMessage with plain Integer arguments; every caller here passes the form handle plus
    ''' one of the constants below, with lParam 0.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Private Declare Sub ReleaseCapture Lib "User32" Alias "ReleaseCapture" ()
    ''' <summary>
    ''' Sent with one of the Size_* values as wParam, this message makes Windows start its own
    ''' resize loop, so the form needs no resize arithmetic of its own.
    ''' </summary>
    Const WM_SYSCOMMAND As Integer = &H112

    ''' <summary>
    ''' Each Size_* value is SC_SIZE (&amp;HF000) plus a direction code from 1 to 8, which selects
    ''' the edge or corner that Windows drags.
    ''' </summary>
    Const Size_Left As Integer = &HF001
    Const Size_Right As Integer = &HF002
    Const Size_Top As Integer = &HF003
    Const Size_TopLeft As Integer = &HF004
    Const Size_TopRight As Integer = &HF005
    Const Size_Bottom As Integer = &HF006
    Const Size_BottomLeft As Integer = &HF007
    Const Size_BottomRight As Integer = &HF008

    ''' <summary>
    ''' A left-button press on the non-client area, reported as a caption hit, makes Windows start a
    ''' normal window move.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTCAPTION As Integer = 2

#End Region
#Region "构造函数"
    Public Sub New()
        MyBase.New()

        '此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub
#End Region
#Region "窗体类-扩展属性"
    Dim t_ID As Long = 0
    <Localizable(True), DefaultValue(0), Description("窗体ID"), Category("扩展属性")> _
    Public Property ID() As Long
        Get
            Return t_ID
        End Get
        Set(ByVal value As Long)
            t_ID = value
        End Set
    End Property

    Dim t_Parameter As Hashtable
    <Localizable(True), Category("扩展属性"), Description("窗体参数集合")> _
    Public ReadOnly Property Parameter() As Hashtable
        Get
            ' Created on first read, so callers and GetParameter can index it without a null
            ' check; a missing key just yields Nothing.
            If t_Parameter Is Nothing Then t_Parameter = New Hashtable
            Return t_Parameter
        End Get
    End Property

    Dim t_ToolBarVisible As Boolean = False
    <DefaultValue(False), Category("扩展属性"), Description("显示工具条")> _
    Public Property ToolBarVisible() As Boolean
        Get
            Return t_ToolBarVisible
        End Get
        Set(ByVal value As Boolean)
            ' The stored flag changes even when nothing needs building, so the getter always
            ' returns the last value that was set.
            t_ToolBarVisible = value
            If value Then
                ' The panel is built only once; if it already exists, setting True again just
                ' shows it, so no second toolbar is ever created.
                If ToolBarPanel Is Nothing Then
                    ToolBarPanel = New Panel
                    ToolBarPanel.Name = "ToolBarPanel"
                    ToolBarPanel.Height = 37
                    ToolBarPanel.Dock = DockStyle.Top
                    Me.Controls.Add(ToolBarPanel)
                    ' An index past the end moves the panel to the last position in the
                    ' collection, so it is docked ahead of other top-docked controls and takes the
                    ' very top edge.
                    Me.Controls.SetChildIndex(ToolBarPanel, Me.Controls.Count)
                    '----工具条添加所有控件-----
                    Dim TitleToolStrip As ToolStrip = New ToolStrip '工具条
                    TitleToolStrip.Name = "TitleToolStrip"
                    TitleToolStrip.ImageScalingSize = New Size(24, 24)
                    ' Left is worked out once from the panel's width; the right and bottom anchor
                    ' keeps the strip at the right end as the panel later resizes.
                    TitleToolStrip.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom
                    TitleToolStrip.Top = 9
                    TitleToolStrip.Left = ToolBarPanel.Width - TitleToolStrip.Width - 2
                    TitleToolStrip.Font = New Font("微软雅黑", 9, FontStyle.Regular, GraphicsUnit.Point, CType(134, Byte))
                    ToolBarPanel.Controls.Add(TitleToolStrip)
                    '' 标题标签
                    TitleLabel = New Label '标题
                    TitleLabel.Name = "TitleLabel"
                    ' Copies the current caption; after this, FrmTemplet_TextChanged keeps the
                    ' label in step with later Text changes.
                    TitleLabel.Text = Me.Text
                    TitleLabel.TextAlign = ContentAlignment.MiddleLeft
                    TitleLabel.Font = New Font("微软雅黑", 14.25, FontStyle.Regular, GraphicsUnit.Point, CType(134, Byte))
                    TitleLabel.ForeColor = Color.Blue
                    TitleLabel.Dock = DockStyle.Fill
                    ToolBarPanel.Controls.Add(TitleLabel)
                    ' The title label becomes the drag handle, so a press on it goes to
                    ' FrameTop_MouseDown for moving, clicking and double-click maximizing.
                    MoveFormControl = TitleLabel

                    If ShowIcon Then
                        Dim TitleImage As New PictureBox
                        TitleImage.Name = "TitleImage"
                        TitleImage.Width = 55
                        TitleImage.Dock = DockStyle.Left
                        TitleImage.SizeMode = PictureBoxSizeMode.CenterImage
                        ' The form's icon is drawn in this box, and its MouseDown handler provides
                        ' double-click closing and the window menu.
                        TitleImage.Image = Me.Icon.ToBitmap()
                        AddHandler TitleImage.MouseDown, AddressOf TitleImage_MouseDown
                        ToolBarPanel.Controls.Add(TitleImage)
                    End If
                    ' Both settings are needed: the custom border handlers and Paint act only when
                    ' the style is None and ControlBox is False.
                    Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    Me.ControlBox = False
                Else
                    ToolBarPanel.Show()
                End If
            Else
                If Not ToolBarPanel Is Nothing Then
                    ' Removing and disposing the panel and clearing TitleLabel makes TextChanged
                    ' and FrameTop_MouseDown skip their title-label work. The border style and
                    ' control box stay as they were.
                    Me.Controls.Remove(ToolBarPanel)
                    ToolBarPanel.Dispose()
                    ToolBarPanel = Nothing
                    TitleLabel = Nothing
                End If
            End If
        End Set
    End Property

    Dim ToolBarPanel As Panel
    Dim TitleLabel As Label
#End Region
#Region "窗体类-扩展事件"
    ''' <summary>
    ''' 执行函数事件，提供程序员充足的外部接口 2016-2-19
    ''' </summary>
    ''' <param name="sender">函数名称</param>
    ''' <param name="e">参数，类型看具体情况而定</param>
    ''' <remarks></remarks>
    Public Delegate Sub ExecuteMethodedEventHandler(ByVal sender As Object, ByVal e As Object) '
    ''' <summary>
    ''' The sender is the form for the Object overloads, but the method-name string for the
    ''' String/Hashtable overloads, so handlers must check its type.
    ''' </summary>
    Public Event ExecuteMethoded As ExecuteMethodedEventHandler
    Public Delegate Sub ExecuteMethod2edEventHandler(ByVal sender As Object, ByVal e As Object) '
    Public Event ExecuteMethod2ed As ExecuteMethod2edEventHandler
    Public Delegate Sub FormClickEventHandler(ByVal sender As Object) '
    ''' <summary>
    ''' Raised by RaiseEventFormClick and by a single click on the title label.
    ''' </summary>
    Public Event FormClick As FormClickEventHandler
    Public Delegate Sub WindowStateChangedEventHandler(ByVal sender As Object, ByVal OldState As System.Windows.Forms.FormWindowState) '
    ''' <summary>
    ''' OldState carries the state before the change; only the title double-click and the restore
    ''' menu item raise it.
    ''' </summary>
    Public Event WindowStateChanged As WindowStateChangedEventHandler

#End Region
#Region "窗体类-扩展方法 函数1，2"
    Public Overloads Sub ExecuteMethod()
        '执行函数事件1,无参数
        RaiseEvent ExecuteMethoded(Me, Nothing)
    End Sub
    Public Overloads Sub ExecuteMethod(ByVal p As Object)
        '执行函数事件1,带一个参数
        RaiseEvent ExecuteMethoded(Me, p)
    End Sub
    Public Overloads Sub ExecuteMethod(ByVal MethodName As String, ByVal p As String)
        '执行函数事件1,带一个参数
        RaiseEvent ExecuteMethoded(MethodName, p)
    End Sub
    Public Overloads Sub ExecuteMethod(ByVal MethodName As String, ByVal p As Hashtable)
        '执行函数事件1,带一个参数
        RaiseEvent ExecuteMethoded(MethodName, p)
    End Sub


    Public Overloads Sub ExecuteMethod2()
        RaiseEvent ExecuteMethod2ed(Me, Nothing)
    End Sub

    Public Overloads Sub ExecuteMethod2(ByVal p As Object)
        RaiseEvent ExecuteMethod2ed(Me, p)
    End Sub
#End Region

#Region "窗体类-常用方法 回车跳Tab"
    ''' <summary>
    ''' 回车跳Tab，自动检查ParentControl控件下所有控件设置KeyDown事件实现Enter跳Tab，实现录入窗口的Enter跳Tab。
    ''' </summary>
    ''' <param name="ParentControl"></param>
    ''' <remarks></remarks>
    Public Sub KeyReturnToTab(ByVal ParentControl As Control)
        '回车跳Tab,自动检查ParentControl控件下所有控件设置KeyDown事件实现Enter跳Tab,ParentControl默使用窗体Me
        Dim CtrType As String
        ' Only direct children of ParentControl are scanned, so controls inside nested panels or
        ' group boxes need their own call with that container.
        For n As Integer = 0 To ParentControl.Controls.Count - 1
            CtrType = ParentControl.Controls(n).GetType.ToString
            ' Matching is on the exact runtime type name, so subclasses of these controls are
            ' skipped unless listed, as renvorix.ComboBox is.
            Select Case CtrType
                Case "System.Windows.Forms.TextBox"
                    Dim ctr As TextBox = ParentControl.Controls(n)
                    ' Text boxes that accept Return are skipped so Enter still inserts a new line
                    ' in them.
                    If Not ctr.AcceptsReturn Then
                        AddHandler ParentControl.Controls(n).KeyDown, AddressOf FrmTempletControlKeyDown
                    End If
                Case "System.Windows.Forms.ComboBox", "renvorix.ComboBox", "System.Windows.Forms.DateTimePicker", "System.Windows.Forms.Button", "System.Windows.Forms.NumericUpDown"
                    AddHandler ParentControl.Controls(n).KeyDown, AddressOf FrmTempletControlKeyDown
            End Select
        Next
    End Sub
    Public Sub KeyReturnToTab()
        KeyReturnToTab(Me)
    End Sub

    Private Sub FrmTempletControlKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Late-bound call on the sender's parent: it moves forward to the next tab stop in the
            ' same container, skips nested children and wraps from the last control to the first.
            sender.Parent.SelectNextControl(sender, True, True, False, True)
        End If
    End Sub
#End Region
#Region "窗体类-常用方法 获取窗体参数"

    ''' <summary>
    ''' Picks a fallback per requested type: Text gives an empty string, Boolean gives False,
    ''' Numeric gives 0, DateTime gives the current time, and any other type gives Nothing.
    ''' </summary>
    Public Function GetParameter(ByVal n As String, ByVal dt As PublicMethod.DataTypes) As Object
        Select Case dt
            Case PublicMethod.DataTypes.Text
                Return GetParameter(n, dt, "")
            Case PublicMethod.DataTypes.Boolean
                Return GetParameter(n, dt, False)
            Case PublicMethod.DataTypes.Numeric
                Return GetParameter(n, dt, 0)
            Case PublicMethod.DataTypes.DateTime
                Return GetParameter(n, dt, Now)
            Case Else
                Return GetParameter(n, dt, Nothing)
        End Select
    End Function
    Public Function GetParameter(ByVal n As String, ByVal dt As PublicMethod.DataTypes, ByVal dv As Object) As Object
        Dim pm As New PublicMethod
        ' A missing key reads as Nothing from the Hashtable; how that and other values are
        ' converted, and when dv is returned, is decided by PublicMethod.TryCast.
        Return pm.[TryCast](Me.Parameter(n), dt, dv)
    End Function
#End Region
#Region "窗体类-常用方法 获取控件"
    ''' <summary>
    ''' 返回窗体及下属容器里的控件等，只能返回，不支持重新赋值，这样Find系列,不能在窗体外使用了，这些消极号和调用它的属性要放在同一行。但优点是，不需要窗体中每个控件前加Public。只对通过函数的方式做了约定，万一乱设则，会返回Nothing
    ''' </summary>
    ''' <param name="cn"></param>
    ''' <returns>Any</returns>
    ''' <remarks></remarks>
    Public Function GetControl(ByVal cn As String) As Object
        ' Searches all nested containers by Name; with several matches only the first found is
        ' returned, and with none the result is Nothing.
        Dim ctr() As Control = Me.Controls.Find(cn, True)
        If ctr.Length > 0 Then Return ctr(0) Else Return Nothing

    End Function
    Public Sub HideControl(ByVal cn As String)
        ' Unlike GetControl, every control with the given name is hidden; no match simply does
        ' nothing.
        Dim ctr() As Control = Me.Controls.Find(cn, True)
        For n As Integer = 0 To ctr.Length - 1
            ctr(n).Visible = False
        Next
    End Sub
#End Region
#Region "窗体类-常用方法 关闭对话框"
    ''' <summary>
    ''' 窗体关闭方法，向主窗体同步信息
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RaiseEventFormClick()
        RaiseEvent FormClick(Me)
    End Sub

    Public Sub CloseDelay()
        ''默认100ms延时
        CloseDelay(100)
    End Sub
    Public Sub CloseDelay(ByVal DelayLength As Integer) '延迟关闭窗体
        '大标题显示信息，后关闭纯属UI选择，3秒后关闭，现在尝试0.5后关闭
        '解决方法是加计数器通过延时关闭定时器来实现
        Dim CloseTimer As New Timer
        CloseTimer.Interval = DelayLength
        AddHandler CloseTimer.Tick, AddressOf CloseTimer_Tick
        CloseTimer.Enabled = True
    End Sub
    Private Sub CloseTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim tmr As Timer = sender
        ' Disabling the timer first makes the tick fire only once, so Close is not retried on
        ' every interval.
        tmr.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' 窗体可移动控件 赋null设置FormMove不生效
    ''' </summary>
    ''' <value>控件</value>
    ''' <remarks>专用控件默认不可移动窗体，即不触发传递消息到父窗体实现移动</remarks>
    Public WriteOnly Property MoveFormControl() As Control
        Set(ByVal value As Control)
            ' Passing Nothing only detaches the drag handler from the current control; the field
            ' keeps that control.
            If value Is Nothing Then
                If t_MoveFormControl IsNot Nothing Then RemoveHandler t_MoveFormControl.MouseDown, AddressOf FrameTop_MouseDown
            Else
                ' Setting a new control does not detach the previous one, so every control ever
                ' assigned keeps dragging the form.
                t_MoveFormControl = value
                AddHandler t_MoveFormControl.MouseDown, AddressOf FrameTop_MouseDown
            End If
        End Set
    End Property
    Dim t_MoveFormControl As Control

    Private Sub FrameTop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not TitleLabel Is Nothing Then
            ' Title-label presses get extra handling: a double click toggles maximize and returns
            ' before any drag starts, and a single click raises FormClick and then falls through
            ' to the move.
            If sender.name = TitleLabel.Name Then
                '双击标题可以最大
                If e.Clicks > 1 Then
                    TitleLabel_DoubleClick(Nothing, Nothing)
                    Exit Sub
                Else

                    RaiseEvent FormClick(Me)
                End If
            End If
        End If
        '来自csdn
        ReleaseCapture()
        ' Capture must be released first, or the control keeps the mouse and Windows would not
        ' take over the caption-style drag that moves the form.
        SendMessage(Me.Handle.ToInt64, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub TitleLabel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim OldState As System.Windows.Forms.FormWindowState
        OldState = Me.WindowState
        ' Toggles between Maximized and Normal only; a minimized form becomes Maximized here.
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        ' Raised after the change with the state from before it, and the repaint redraws the
        ' custom border at the new size.
        RaiseEvent WindowStateChanged(Me, OldState)
        Me.Invalidate()
    End Sub

#End Region
#Region "窗体类-自定义边框"
    Private Sub FormBorder_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Edge resizing applies only to the borderless, control-box-free form that ToolBarVisible
        ' sets up; a normally framed form keeps the standard behaviour.
        If Me.FormBorderStyle <> System.Windows.Forms.FormBorderStyle.None Or Me.ControlBox = True Then Exit Sub
        ' The hit band is 4 pixels wide. With Width 800, a press at X 798, Y 2 meets X > 796 and Y
        ' < 4 and resizes from the top-right corner. A coordinate of exactly 4, or exactly Width
        ' or Height minus 4, matches no branch, so that press does nothing.
        If e.X < 4 And e.Y < 4 Then
            ReleaseCapture()
            SendMessage(Me.Handle.ToInt64, WM_SYSCOMMAND, Size_TopLeft, 0)
            Me.Invalidate()
        ElseIf e.X > Me.Width - 4 And e.Y < 4 Then
            ReleaseCapture()
            SendMessage(Me.Handle.ToInt64, WM_SYSCOMMAND, Size_TopRight, 0)
            Me.Invalidate()
        ElseIf e.X < 4 And e.Y > Me.Height - 4 Then
            ReleaseCapture()
            SendMessage(Me.Handle.ToInt64, WM_SYSCOMMAND, Size_BottomLeft, 0)
            Me.Invalidate()
        ElseIf e.X > Me.Width - 4 And e.Y > Me.Height - 4 Then
            ReleaseCapture()
            SendMessage(Me.Handle.ToInt64, WM_SYSCOMMAND, Size_BottomRight, 0)
            Me.Invalidate()
        ElseIf e.X < 4 And e.Y > 4 And e.Y < Me.Height - 4 Then
            ReleaseCapture()
            SendMessage(Me.Handle.ToInt64, WM_SYSCOMMAND, Size_Left, 0)
            Me.Invalidate()
        ElseIf e.X > Me.Width - 4 And e.Y > 4 And e.Y < Me.Height - 4 Then
            ReleaseCapture()
            SendMessage(Me.Handle.ToInt64, WM_SYSCOMMAND, Size_Right, 0)
            Me.Invalidate()
        ElseIf e.X > 4 And e.X < Me.Width - 4 And e.Y < 4 Then
            ReleaseCapture()
            SendMessage(Me.Handle.ToInt64, WM_SYSCOMMAND, Size_Top, 0)
            Me.Invalidate()
        ElseIf e.X > 4 And e.X < Me.Width - 4 And e.Y > Me.Height - 4 Then
            ReleaseCapture()
            SendMessage(Me.Handle.ToInt64, WM_SYSCOMMAND, Size_Bottom, 0)
            Me.Invalidate()
        End If
    End Sub
    ''' <summary>
    ''' Resets the resize cursor set by FormBorder_MouseMove once the pointer leaves the form's own
    ''' surface.
    ''' </summary>
    Private Sub FrmTemplet_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub FormBorder_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If Me.FormBorderStyle <> System.Windows.Forms.FormBorderStyle.None Or Me.ControlBox = True Then Exit Sub
        ' Uses the same zones and order as FormBorder_MouseDown, so the cursor shape matches the
        ' resize a press at that point would start.
        If e.X < 4 And e.Y < 4 Then
            Me.Cursor = Cursors.SizeNWSE
        ElseIf e.X > Me.Width - 4 And e.Y < 4 Then
            Me.Cursor = Cursors.SizeNESW
        ElseIf e.X < 4 And e.Y > Me.Height - 4 Then
            Me.Cursor = Cursors.SizeNESW
        ElseIf e.X > Me.Width - 4 And e.Y > Me.Height - 4 Then
            Me.Cursor = Cursors.SizeNWSE
        ElseIf e.X < 4 And e.Y > 4 And e.Y < Me.Height - 4 Then
            Me.Cursor = Cursors.SizeWE
        ElseIf e.X > Me.Width - 4 And e.Y > 4 And e.Y < Me.Height - 4 Then
            Me.Cursor = Cursors.SizeWE
        ElseIf e.X > 4 And e.X < Me.Width - 4 And e.Y < 4 Then
            Me.Cursor = Cursors.SizeNS
        ElseIf e.X > 4 And e.X < Me.Width - 4 And e.Y > Me.Height - 4 Then
            Me.Cursor = Cursors.SizeNS
        End If
    End Sub

    Private Sub FrmTemplet_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Draws only in the borderless toolbar mode, in line with the edge-resize handlers.
        If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None And Me.ControlBox = False Then
            '要不要还不定，默认效果将边框设置到4比较合理 2016-4-29
            '曾经改成2更小控件出问题
            If Me.Padding.All <> 4 Then Me.Padding = New Padding(4)
            '窗体边缘边2度
            e.Graphics.DrawLine(New Pen(Color.FromArgb(212, 208, 200)), 0, 0, 0, Me.Height)
            ' The outer light grey and inner white lines on the top and left edges, with dark and
            ' grey lines on the right and bottom below, give a raised 3D frame.
            e.Graphics.DrawLine(New Pen(Color.FromArgb(212, 208, 200)), 0, 0, Me.Width, 0)
            '第一层内边用白色
            e.Graphics.DrawLine(New Pen(Color.FromArgb(255, 255, 255)), 1, 1, 1, Me.Height - 2)
            e.Graphics.DrawLine(New Pen(Color.FromArgb(255, 255, 255)), 1, 1, Me.Width - 2, 1)
            '第二层上下
            e.Graphics.DrawLine(New Pen(Color.FromArgb(64, 64, 64)), Me.Width - 1, 0, Me.Width - 1, Me.Height)
            e.Graphics.DrawLine(New Pen(Color.FromArgb(64, 64, 64)), 0, Me.Height - 1, Me.Width, Me.Height - 1)
            '第二层内边用灰色
            e.Graphics.DrawLine(New Pen(Color.FromArgb(128, 128, 128)), Me.Width - 2, 1, Me.Width - 2, Me.Height - 2)
            e.Graphics.DrawLine(New Pen(Color.FromArgb(128, 128, 128)), 1, Me.Height - 2, Me.Width - 2, Me.Height - 2)

            ' A 2-pixel-wide rectangle inset by 3 fills the rest of the 4-pixel band inside the
            ' bevel lines.
            e.Graphics.DrawRectangle(New Pen(Color.FromArgb(212, 208, 200), 2), 3, 3, Me.Width - 6, Me.Height - 6)
        End If
    End Sub
    Private Sub FrmTemplet_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        ' Before the toolbar is built, or after it is removed, there is no label to update.
        If TitleLabel Is Nothing Then Exit Sub
        TitleLabel.Text = Me.Text
    End Sub

    Private Sub TitleImage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Double-clicking the icon closes the form; a single press only makes sure the window menu
        ' exists.
        If e.Clicks > 1 Then
            Me.Close()
        Else
            Dim tp As PictureBox = sender
            ' The menu is built on the first press and then reused, so later presses don't add
            ' duplicate items.
            If tp.ContextMenuStrip Is Nothing Then
                tp.ContextMenuStrip = New ContextMenuStrip
                '最大
                Dim MI_WindowMaximized As New ToolStripMenuItem
                MI_WindowMaximized.Name = "MI_WindowMaximized"
                MI_WindowMaximized.Size = New System.Drawing.Size(118, 22)
                MI_WindowMaximized.Text = "最大化"
                AddHandler MI_WindowMaximized.Click, AddressOf MI_WindowMaximized_Click
                tp.ContextMenuStrip.Items.Add(MI_WindowMaximized)
                '最小
                Dim MI_WindowMinimized As New ToolStripMenuItem
                MI_WindowMinimized.Name = "MI_WindowMinimized"
                MI_WindowMinimized.Size = New System.Drawing.Size(118, 22)
                MI_WindowMinimized.Text = "最小化"
                AddHandler MI_WindowMinimized.Click, AddressOf MI_WindowMinimized_Click
                tp.ContextMenuStrip.Items.Add(MI_WindowMinimized)
                '还原
                Dim MI_WindowNormal As New ToolStripMenuItem
                MI_WindowNormal.Name = "MI_WindowNormal"
                MI_WindowNormal.Size = New System.Drawing.Size(118, 22)
                MI_WindowNormal.Text = "还原"
                AddHandler MI_WindowNormal.Click, AddressOf MI_WindowNormal_Click
                tp.ContextMenuStrip.Items.Add(MI_WindowNormal)
                '关闭
                Dim MI_WindowClose As New ToolStripMenuItem
                MI_WindowClose.Name = "MI_WindowClose"
                MI_WindowClose.Size = New System.Drawing.Size(118, 22)
                MI_WindowClose.Text = "关闭"
                AddHandler MI_WindowClose.Click, AddressOf MI_WindowClose_Click
                tp.ContextMenuStrip.Items.Add(MI_WindowClose)

                ' The topmost toggle is offered only for top-level windows, since TopMost has no
                ' effect on a form hosted inside another control.
                If Me.TopLevel Then
                    '顶层菜单分隔线
                    Dim MI_WindowSeparator As New ToolStripSeparator
                    MI_WindowSeparator.Name = "MI_WindowSeparator"
                    MI_WindowSeparator.Size = New System.Drawing.Size(115, 6)
                    tp.ContextMenuStrip.Items.Add(MI_WindowSeparator)
                    '置于顶层
                    Dim MI_WindowTopMust As New ToolStripMenuItem
                    MI_WindowTopMust.Name = "MI_WindowTopMust"
                    MI_WindowTopMust.Size = New System.Drawing.Size(118, 22)
                    MI_WindowTopMust.Text = "置于顶层"
                    AddHandler MI_WindowTopMust.Click, AddressOf MI_WindowTopMust_Click
                    tp.ContextMenuStrip.Items.Add(MI_WindowTopMust)
                End If

                tp.ContextMenuStrip.Name = "WindowImageContextMenu"
                tp.ContextMenuStrip.Size = New System.Drawing.Size(119, 98)
            End If

        End If
    End Sub
    Private Sub MI_WindowMaximized_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Unlike the restore item and the title double-click, this item does not raise
        ' WindowStateChanged.
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub MI_WindowNormal_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim OldState As System.Windows.Forms.FormWindowState
        OldState = Me.WindowState
        Me.WindowState = FormWindowState.Normal
        RaiseEvent WindowStateChanged(Me, OldState)
    End Sub

    Private Sub MI_WindowMinimized_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.Parent Is Nothing Then
            Me.WindowState = FormWindowState.Minimized
        Else
            ' A form hosted inside a ListView is hidden rather than minimized; any other parent or
            ' no parent gets a normal minimize.
            If Me.Parent.GetType.Name = "ListView" Then
                Me.Hide()
            Else
                Me.WindowState = FormWindowState.Minimized
            End If
        End If
    End Sub
    Private Sub MI_WindowClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub MI_WindowTopMust_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Each click flips TopMost, so the same menu item both pins and unpins the window.
        If Me.TopMost Then
            Me.TopMost = False
        Else
            Me.TopMost = True
        End If
    End Sub

#End Region
End Class
