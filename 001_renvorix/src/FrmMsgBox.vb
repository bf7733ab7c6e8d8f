' Custom message box that the caller sets up through public fields before showing it: the text, a
' MsgBoxStyle combination and an optional countdown. On load it turns the style into button
' captions, an icon and a default button, sizes the window to the text and centres it. Each click
' handler maps its button's caption back to a DialogResult and closes. With a countdown, a
' one-second timer drains a progress bar and clicks the default button at zero; a second timer
' puts focus back on that button once the form is up.
Partial Friend Class FrmMsgBox

    Public MsgText As String = ""
    Public Buttons As MsgBoxStyle = MsgBoxStyle.Information
    ''' <summary>
    ''' Countdown in seconds, since Timer1 ticks every 1000 ms; 0 turns auto-close off.
    ''' </summary>
    Public CloseTime As Integer = 0
    Public Sub New()
        MyBase.New()

        '该调用是 Windows  窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

    End Sub

    ''' <summary>
    ''' Default button chosen in Load by every style branch; Timer1 clicks it through its Name and
    ''' Timer2 focuses it, so both rely on Load having set it.
    ''' </summary>
    Dim FocusButton As Button
    Private Sub FrmMsgBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '消息的默认自动消失
        If CloseTime <> 0 Then
            Timer1.Interval = 1000
            Timer1.Enabled = True
            ' Maximum and Value both equal CloseTime, so the bar shows the seconds left and
            ' reaches zero after CloseTime ticks.
            ProgressBar1.Maximum = CloseTime
            ProgressBar1.Value = CloseTime
            ProgressBar1.Visible = True
        End If

        ' Cases compare whole values, so each accepted flag combination is listed; YesNo Or
        ' Exclamation matches none and falls to the Else branch, which shows a single OK button
        ' with the Information icon.
        Select Case Buttons
            Case MsgBoxStyle.AbortRetryIgnore, MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.DefaultButton2, MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.DefaultButton3
                Button1.Text = "中止"
                Button2.Text = "重试"
                Button3.Text = "忽略"
                PictureBox1.Image = Me.Question.Image
                Select Case Buttons
                    Case MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.DefaultButton2
                        FocusButton = Button2
                        Button2.Focus()
                    Case MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.DefaultButton3
                        FocusButton = Button3
                        Button3.Focus()
                    Case Else
                        FocusButton = Button1
                        Button1.Focus()
                End Select
            Case MsgBoxStyle.RetryCancel, MsgBoxStyle.RetryCancel Or MsgBoxStyle.DefaultButton2
                ' Hiding the right-hand buttons is what SizeChanged reads to centre the remaining
                ' ones.
                Button3.Visible = False
                Button1.Text = "重试"
                Button2.Text = "取消"
                PictureBox1.Image = Me.Question.Image
                Select Case Buttons
                    Case MsgBoxStyle.RetryCancel Or MsgBoxStyle.DefaultButton2
                        FocusButton = Button2
                        Button2.Focus()
                    Case Else
                        FocusButton = Button1
                        Button1.Focus()
                End Select
            Case MsgBoxStyle.YesNo, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
                Button3.Visible = False
                Button1.Text = "是"
                Button2.Text = "否"
                PictureBox1.Image = Me.Question.Image
                Select Case Buttons
                    Case MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
                        FocusButton = Button2
                        Button2.Focus()
                    Case Else
                        FocusButton = Button1
                        Button1.Focus()
                End Select
            Case MsgBoxStyle.YesNoCancel, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton2, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3
                Button1.Text = "是"
                Button2.Text = "否"
                Button3.Text = "取消"
                PictureBox1.Image = Me.Question.Image
                Select Case Buttons
                    Case MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton2, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
                        FocusButton = Button2
                        Button2.Focus()
                    Case MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton3, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3
                        FocusButton = Button3
                        Button3.Focus()
                    Case Else
                        FocusButton = Button1
                        Button1.Focus()
                End Select
            Case Else
                Select Case Buttons
                    ' Only a bare icon value picks its icon here; any other leftover value gets
                    ' Information.
                    Case MsgBoxStyle.Exclamation
                        PictureBox1.Image = Exclamation.Image
                    Case MsgBoxStyle.Critical
                        PictureBox1.Image = Critical.Image
                    Case MsgBoxStyle.Question
                        PictureBox1.Image = Question.Image
                    Case Else
                        PictureBox1.Image = Information.Image
                End Select
                Button2.Visible = False
                Button3.Visible = False
                ' Captions link Load to the click handlers, which map this same text to a
                ' DialogResult, so a caption changed here must also change there.
                Button1.Text = "确定"
                FocusButton = Button1
                Button1.Focus()
        End Select
        Label1.Text = MsgText
        ' The rich text box lays out the same text so the position of its last character gives the
        ' height of the wrapped text.
        RichTextBox1.Text = MsgText
        If Label1.Width <= 185 Then
            ' A narrow label may leave the size unchanged, so the layout routine is run directly
            ' to centre the buttons and the form.
            FrmMsgBox_SizeChanged(Nothing, Nothing)
        End If
        ' Width is the label plus an 88-pixel margin; e.g. a 300-wide label whose last character
        ' sits at Y=120 gives a client area of 388 by 224 (120+90+14); below Y=60 the designed
        ' height stays.
        If Label1.Width >= 185 Or Label1.Height > 50 Then
            Dim Pot As Point = RichTextBox1.GetPositionFromCharIndex(RichTextBox1.TextLength - 1)

            If Label1.Width < 760 Then
                If Pot.Y < 60 Then
                    Me.ClientSize = New Size(Label1.Width + 88, Me.ClientSize.Height)
                Else
                    Me.ClientSize = New Size(Label1.Width + 88, Pot.Y + 90 + 14)
                End If
            Else
                ' Width is capped at 760, with height still taken from the last character's Y.
                Me.ClientSize = New Size(760, 100)
                Me.ClientSize = New Size(760, Pot.Y + 90 + 14)
            End If
        End If
        ' Focus calls in Load come before the form is shown, so Timer2 applies them again
        ' afterwards.
        Timer2.Enabled = True
    End Sub
    Private Sub FrmMsgBox_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Dim LeftButton As Integer
        ' Checks run left to right and the last visible one wins, giving the total width of one,
        ' two or three buttons spaced 89 apart.
        If Button1.Visible Then LeftButton = 82
        If Button2.Visible Then LeftButton = 171
        If Button3.Visible Then LeftButton = 260
        ' e.g. a 400-wide panel with two buttons gives (400-171)/2 = 114.5, which the Integer
        ' conversion rounds to even, 114; Button2 then sits at 203.
        LeftButton = (Panel1.Width - LeftButton) / 2
        Button1.Left = LeftButton
        Button2.Left = LeftButton + 89
        Button3.Left = LeftButton + 89 + 89
        ' Runs on every resize, so the form re-centres on the primary screen's working area each
        ' time.
        Me.Left = CType((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2, Integer)
        Me.Top = CType((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2, Integer)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Stopping the countdown first keeps Timer1 from clicking again after a manual choice.
        Timer1.Enabled = False
        ' A caption with no case here leaves DialogResult unchanged before closing.
        Select Case Button1.Text
            Case "确定"
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Case "中止"
                Me.DialogResult = Windows.Forms.DialogResult.Abort
            Case "重试"
                Me.DialogResult = Windows.Forms.DialogResult.Retry
            Case "是"
                Me.DialogResult = Windows.Forms.DialogResult.Yes
        End Select
        Me.Close()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Timer1.Enabled = False
        Select Case Button2.Text
            Case "取消"
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case "重试"
                Me.DialogResult = Windows.Forms.DialogResult.Retry
            Case "否"
                Me.DialogResult = Windows.Forms.DialogResult.No
        End Select
        Me.Close()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Timer1.Enabled = False
        Select Case Button3.Text
            Case "取消"
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case "忽略"
                Me.DialogResult = Windows.Forms.DialogResult.Ignore
        End Select
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' One step per second; at zero the default button's handler runs as if clicked, which
        ' needs the designer names Button1 to Button3 to stay as they are.
        ProgressBar1.Value -= 1
        If ProgressBar1.Value = 0 Then
            Select Case FocusButton.Name
                Case "Button1"
                    Button1_Click(Nothing, Nothing)
                Case "Button2"
                    Button2_Click(Nothing, Nothing)
                Case "Button3"
                    Button3_Click(Nothing, Nothing)
            End Select
            Timer1.Enabled = False
        Else

        End If
    End Sub
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' One-shot: disabled on its first tick so focus is restored only once.
        Timer2.Enabled = False
        Me.Focus()
        FocusButton.Focus()
    End Sub
End Class
