' Implements a button that paints itself through CreateGraphics rather than the Graphics of a
' paint event. Mouse, key and focus overrides, plus OnPaintBackground, pass a state code to
' PaintThisControl. That method takes a gradient, an image and text colours from Style, or from a
' default StyleClass when Style is Nothing. It then draws the background, the text beside the
' image (grey when disabled) and one line for each non-zero BorderWidth side. The Selected, Style,
' BorderWidth and Text setters invalidate the control, and the resulting repaint reaches
' PaintThisControl through OnPaintBackground.
Imports System.ComponentModel
Imports System.Drawing.Text

Namespace Controls
    Public Class Button
        Inherits System.Windows.Forms.Control

#Region "声明"
        Private Const PaintType_MouseOver As Short = 2
        Private Const PaintType_Normal As Short = 0
        Private Const PaintType_Pressed As Short = 3
        ''' <summary>
        ''' Selected shares the value 3 with Pressed, so a selected button is always painted with
        ''' the Selected colours and SelectedImage, the same as a pressed one.
        ''' </summary>
        Private Const PaintType_Selected As Short = 3

        ''' <summary>
        ''' Can only become True while the control is Enabled; see the Selected setter.
        ''' </summary>
        Private t_Selected As Boolean
        Private t_Style As StyleClass
        ''' <summary>
        ''' Each side's value is used as the pen width for that edge, and a zero side is not drawn.
        ''' </summary>
        Private t_BorderWidth As Padding
        ''' <summary>
        ''' Backs the overridden Text. The base Control text is never set by that setter.
        ''' </summary>
        Private t_Text As String
#End Region

#Region "私有方法"
#Region "图片灰度计算"
        ''' <summary>
        ''' Returns a new bitmap that the caller must dispose; PaintThisControl does so once the
        ''' bitmap is drawn.
        ''' </summary>
        Public Function ConvertToGrayscale(ByVal tSourceBitmap As Bitmap) As Bitmap
            Dim Bmp As Bitmap
            Bmp = New Bitmap(tSourceBitmap.Width, tSourceBitmap.Height)

            For Y As Integer = 0 To Bmp.Height - 1
                For X As Integer = 0 To Bmp.Width - 1
                    Dim clr As Color = tSourceBitmap.GetPixel(X, Y)
                    ' The weights 0.3+0.59+0.11 sum to 1, so grey stays within 0 to 255. Source
                    ' alpha is dropped.
                    Dim Gray As Integer = CInt(clr.R * 0.3 + clr.G * 0.59 + clr.B * 0.11)
                    ' Example: a pixel of (200, 100, 0) becomes 60 + 59 + 0 = 119, drawn as (119,
                    ' 119, 119).
                    Bmp.SetPixel(X, Y, Color.FromArgb(Gray, Gray, Gray))
                Next
            Next
            Bmp.MakeTransparent()
            Return Bmp
        End Function
#End Region

#Region "事件覆盖"
        Protected Overrides Sub OnKeyUp(ByVal e As System.Windows.Forms.KeyEventArgs)
            If e.KeyData = Keys.Enter OrElse e.KeyData = Keys.Space Then
                ' Enter and Space are marked handled and skip the base call, so KeyUp handlers
                ' never see these two keys.
                e.Handled = True
                PaintThisControl(PaintType_Pressed)
            Else
                MyBase.OnKeyUp(e)
            End If
        End Sub
        Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
            MyBase.OnLostFocus(e)
            ' IIf returns Object, and the chosen code is converted back to Short for the call.
            PaintThisControl(IIf(Me.Selected, PaintType_Selected, PaintType_Normal))
        End Sub
        Protected Overrides Sub OnMouseClick(ByVal e As System.Windows.Forms.MouseEventArgs)
            ' The pressed look is painted before the base raises Click, so Click handlers run
            ' after it is drawn.
            If e.Button = Windows.Forms.MouseButtons.Left Then PaintThisControl(PaintType_Pressed)
            MyBase.OnMouseClick(e)
        End Sub
        Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
            MyBase.OnMouseDown(e)
            ' A selected button already draws with code 3, so only an unselected one needs the
            ' pressed repaint.
            If Not Me.Selected Then PaintThisControl(PaintType_Pressed)
        End Sub
        Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
            MyBase.OnMouseEnter(e)
            PaintThisControl(IIf(Me.Selected, PaintType_Selected, PaintType_MouseOver))
        End Sub
        Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
            MyBase.OnMouseLeave(e)
            PaintThisControl(IIf(Me.Selected, PaintType_Selected, PaintType_Normal))
        End Sub
        Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
            MyBase.OnMouseUp(e)
            PaintThisControl(IIf(Me.Selected, PaintType_Selected, PaintType_Normal))
        End Sub
        Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaintBackground(e)
            ' Invalidate from the property setters ends up here, so this line is how every repaint
            ' reaches PaintThisControl.
            PaintThisControl(IIf(Me.Selected, PaintType_Selected, PaintType_Normal))
        End Sub
#End Region

        Private Sub PaintThisControl(ByVal tPaintType As Short)
            Dim ts As StyleClass = Me.Style
            If ts Is Nothing Then ts = New StyleClass
            '需要绘制的图片
            Dim iimage As Image = Nothing
            ' Normal shows SelectedImage or NormalImage, depending on Selected. Code 3 always
            ' shows SelectedImage, and MouseOver shows MouseOverImage.
            Select Case tPaintType
                Case PaintType_Normal
                    iimage = IIf(Me.Selected, ts.SelectedImage, ts.NormalImage)
                Case PaintType_Pressed
                    iimage = ts.SelectedImage
                Case PaintType_MouseOver
                    iimage = ts.MouseOverImage
            End Select

            Dim g As Graphics
            Try
                ' If a Graphics cannot be created, the repaint is skipped silently.
                g = Me.CreateGraphics()
            Catch ex As Exception
                Return
            End Try


            Dim LinePen As System.Drawing.Pen
            Dim LeftMarge As Single

            '如果长度为零，不画背景
            If Me.ClientRectangle.Width <> 0 AndAlso Me.ClientRectangle.Height <> 0 Then
                Dim tbeginColor As Color
                Dim tmiddleBeginColor As Color
                Dim tmiddleEndColor As Color
                Dim tendColor As Color
                tbeginColor = ts.NormalBeginColor
                tmiddleBeginColor = ts.NormalMiddleBeginColor
                tmiddleEndColor = ts.NormalMiddleEndColor
                tendColor = ts.NormalEndColor
                '根据不同类型修改颜色
                Select Case tPaintType
                    Case PaintType_Pressed
                        tbeginColor = ts.SelectedBeginColor
                        tmiddleBeginColor = ts.SelectedMiddleBeginColor
                        tmiddleEndColor = ts.SelectedMiddleEndColor
                        tendColor = ts.SelectedEndColor
                    Case PaintType_MouseOver
                        tbeginColor = ts.MouseOverBeginColor
                        tmiddleBeginColor = ts.MouseOverMiddleBeginColor
                        tmiddleEndColor = ts.MouseOverMiddleEndColor
                        tendColor = ts.MouseOverEndColor
                End Select

                '绘图矩形
                Dim rect As Rectangle
                ' Starts one pixel left of the client area and is one pixel wider, so its right
                ' edge is still at Width.
                rect = New Rectangle(-1, 0, Me.Width + 1, Me.Height)
                '画背景
                g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBilinear
                g.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighQuality
                g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit


                Dim colors As New System.Drawing.Drawing2D.ColorBlend
                colors.Colors = New Color() {tbeginColor, tmiddleBeginColor, tmiddleEndColor, tendColor}
                ' Positions are 0, PaintRatio, PaintRatio and 1. The colour jumps at PaintRatio:
                ' with 0.5, the first half blends begin to middle-begin and the second half blends
                ' middle-end to end. PaintRatio has to lie between 0 and 1 for the blend to be
                ' valid.
                Dim positions As Single() = New Single(3) {}
                positions(1) = ts.PaintRatio
                positions(2) = ts.PaintRatio
                positions(3) = 1
                colors.Positions = positions
                ' PaintAngle sets the gradient direction. The two-colour blend given here is
                ' replaced by InterpolationColors.
                Dim lgBrush As New System.Drawing.Drawing2D.LinearGradientBrush(rect, tbeginColor, tendColor, ts.PaintAngle)
                lgBrush.InterpolationColors = colors
                g.FillRectangle(lgBrush, rect)
                lgBrush.Dispose()
            End If


            '画文字
            Dim ctText As String = Me.Text
            ' An empty Text falls back to the control's Name.
            If Me.Text = "" Then ctText = Me.Name
            Dim titleBrush As Brush
            If Me.Enabled Then
                titleBrush = New SolidBrush(IIf(Me.Selected, ts.SelectedTextColor, ts.TextColor))
            Else
                titleBrush = System.Drawing.SystemBrushes.GrayText
            End If
            If iimage Is Nothing Then
                LeftMarge = 8
            Else
                ' The text starts 8 pixels in, or after the image plus 8 pixels of padding on each
                ' side. A 16-pixel image puts it at x=32.
                LeftMarge = 8 + iimage.Width + 8
            End If
            g.DrawString(ctText, Me.Font, titleBrush, LeftMarge, (Me.Height / 2) - (Me.Font.Height / 2))

            '画图片

            If Not iimage Is Nothing Then
                Dim dimage As Image = Nothing
                If Me.Enabled Then
                    dimage = iimage
                Else
                    ' The disabled look is based on NormalImage when the style has one.
                    dimage = IIf(ts.NormalImage Is Nothing, iimage, ts.NormalImage)
                End If
                ' A disabled button draws NormalImage in grey, or the image chosen above when the
                ' style has no NormalImage.
                If Not Me.Enabled Then dimage = ConvertToGrayscale(dimage)
                ' The image sits at x=8 with y = ((Height - imageHeight) + 4) / 2. A 16-pixel
                ' image in a 30-pixel button goes at y=9. A taller image is squeezed to the button
                ' height: 40 pixels in 30 gives y=-3 and a drawn height of 30.
                g.DrawImage(dimage, New Rectangle(8, CInt(((Me.Height - dimage.Height) + 4) / 2), dimage.Width, IIf((dimage.Height > Me.Height), Me.Height, dimage.Height)))
                ' Only the grey copy made here is disposed; the style's own image is left intact.
                If Not Me.Enabled Then dimage.Dispose()
            End If


            '画边框
            LinePen = New Pen(ts.BorderColor)
            ' The left and top lines run along 0. The right and bottom lines sit one pen width in
            ' from the far edge, with the pen centred on the line: a 2-pixel right border on a
            ' 100-pixel-wide button is drawn at x=98.
            If Me.BorderWidth.Left <> 0 Then
                LinePen.Width = Me.BorderWidth.Left
                g.DrawLine(LinePen, 0, 0, 0, Me.Height)
            End If
            If Me.BorderWidth.Top <> 0 Then
                LinePen.Width = Me.BorderWidth.Top
                g.DrawLine(LinePen, 0, 0, Me.Width, 0)
            End If
            If Me.BorderWidth.Right <> 0 Then
                LinePen.Width = Me.BorderWidth.Right
                g.DrawLine(LinePen, Me.Width - LinePen.Width, 0, Me.Width - LinePen.Width, Me.Height)
            End If
            If Me.BorderWidth.Bottom <> 0 Then
                LinePen.Width = Me.BorderWidth.Bottom
                g.DrawLine(LinePen, 0, Me.Height - LinePen.Width, Me.Width, Me.Height - LinePen.Width)
            End If
            LinePen.Dispose()
            ' Only the SolidBrush made here is disposed. The SystemBrushes brush used when
            ' disabled is not.
            If Me.Enabled Then titleBrush.Dispose()
            g.Dispose()
        End Sub

#End Region

#Region "属性"
        <DefaultValue(False)> _
        Public Property Selected() As Boolean
            Get
                Return Me.t_Selected
            End Get
            Set(ByVal value As Boolean)
                ' A disabled control always stores False, whatever value was given. Invalidate
                ' runs in either case.
                If Me.Enabled Then
                    Me.t_Selected = value
                Else
                    Me.t_Selected = False
                End If
                Me.Invalidate()
            End Set
        End Property
        <DefaultValue(CType(Nothing, String))> _
        Public Property Style() As StyleClass
            Get
                Return Me.t_Style
            End Get
            Set(ByVal value As StyleClass)
                Me.t_Style = value
                Me.Invalidate()
            End Set
        End Property

        <DefaultValue(GetType(System.Windows.Forms.Padding), "1,1,1,1")> _
        Public Property BorderWidth() As Padding
            Get
                Return Me.t_BorderWidth
            End Get
            Set(ByVal value As Padding)
                ' Padding is compared by value, so setting the same widths again causes no
                ' repaint.
                If Me.t_BorderWidth <> value Then
                    Me.t_BorderWidth = value
                    Me.Invalidate()
                End If
            End Set
        End Property

        <DefaultValue("")> _
        <Editor("System.ComponentModel.Design.MultilineStringEditor, System.Design, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", _
    GetType(System.Drawing.Design.UITypeEditor))> _
        <Browsable(True)> _
        <SettingsBindable(True)> _
        Overrides Property Text() As String
            Get
                Return Me.t_Text
            End Get
            Set(ByVal value As String)
                ' Stores the text without calling the base setter, then invalidates so the new
                ' text is drawn.
                Me.t_Text = value
                Me.Invalidate()
            End Set
        End Property
#End Region

    End Class
End Namespace
