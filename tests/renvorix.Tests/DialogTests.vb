Imports renvorix

''' <summary>L5 InputBox, L7 FrmTemplet.</summary>
Public Class DialogTests
    ''' <summary>
    ''' Returns a dialog handler that types the text into TextBox1 and presses Button1, so it can be
    ''' passed to Answer alongside Click handlers.
    ''' </summary>
    Private Shared Function Typed(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.Find("TextBox1", True)(0).Text = text
                   Click("Button1")(f)
               End Sub
    End Function

    <Fact>
    Public Sub InputBoxReturnsTheTypedText()
        Dim ib As New InputBox With {.Prompt = "Name?", .Title = "Ask", .DefaultResponse = "x", .PasswordChar = "*"}
        Dim seen As String = ""
        Dim result As DialogResult
        Answer(Sub() result = ib.ShowDialog(),
               Sub(f)
                   ' The title, prompt label, password character and default text are captured
                   ' before typing, which shows how each property set on the box appears in the
                   ' form.
                   seen = f.Text & "|" & f.Controls.Find("Label1", True)(0).Text & "|" & CType(f.Controls.Find("TextBox1", True)(0), TextBox).PasswordChar & "|" & f.Controls.Find("TextBox1", True)(0).Text
                   Typed("Alice")(f)
               End Sub)
        Assert.Equal(DialogResult.OK, result)
        Assert.Equal("Alice", ib.ReturnValue)
        Assert.Equal("Ask|Name?|*|x", seen)
    End Sub

    <Fact>
    Public Sub InputBoxRefusesEmptyDateAndNumberWithAnErrorAndStaysOpen()
        Dim ib As New InputBox With {.ValidateNull = True, .InputType = InputBox.InputTypes.Numeric, .isMultiline = True}
        Dim result As DialogResult
        ' Handlers meet dialogs in order. The empty value raises the not-empty error, closed by
        ' Click. "12a" raises the format error, and "12.5" is accepted and ends the InputBox. Only
        ' the two error texts come back.
        Dim texts = Answer(Sub() result = ib.ShowDialog(), Typed(""), Click("Button1"), Typed("12a"), Click("Button1"), Typed("12.5"))
        Assert.Equal({"值不能为空！！", "无效的数据格式！！"}, texts)
        Assert.Equal("12.5", ib.ReturnValue)

        Dim dateBox As New InputBox With {.InputType = InputBox.InputTypes.DateTime}
        ' Month 13 and day 45 fail the date check. The accepted value is kept exactly as typed,
        ' not reformatted.
        texts = Answer(Sub() result = dateBox.ShowDialog(), Typed("2020-13-45"), Click("Button1"), Typed("2020-02-03"))
        Assert.Equal({"无效的日期格式！！"}, texts)
        Assert.Equal(DialogResult.OK, result)
        Assert.Equal("2020-02-03", dateBox.ReturnValue)
    End Sub

    <Fact>
    Public Sub InputBoxCancelReturnsCancelAndKeepsTheOldValue()
        Dim ib As New InputBox With {.ReturnValue = "before"}
        Dim result As DialogResult
        ' Button2 cancels, and ReturnValue keeps "before", so the typed text is only copied on OK.
        Answer(Sub() result = ib.ShowDialog(), Sub(f)
                                                   f.Controls.Find("TextBox1", True)(0).Text = "typed"
                                                   Click("Button2")(f)
                                               End Sub)
        Assert.Equal(DialogResult.Cancel, result)
        Assert.Equal("before", ib.ReturnValue)
    End Sub

    <Fact>
    Public Sub FrmTempletTitleBarFollowsToolBarVisibleAndText()
        Using f As New FrmTemplet With {.Text = "Orders"}
            ' Turning ToolBarVisible on replaces the window border with its own title bar.
            ' FormBorderStyle becomes None, TitleLabel and TitleImage appear, and the label
            ' follows later changes of Text.
            f.ToolBarVisible = True
            Dim title As Label = f.GetControl("TitleLabel")
            Assert.Equal("Orders", title.Text)
            Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
            Assert.NotNull(f.GetControl("TitleImage"))
            f.Text = "Invoices"
            Assert.Equal("Invoices", title.Text)
            f.HideControl("TitleToolStrip")
            Assert.False(CType(f.GetControl("TitleToolStrip"), Control).Visible)
            ' Turning it off removes the title controls, so GetControl returns Nothing for them,
            ' as it does for an unknown name.
            f.ToolBarVisible = False
            Assert.Null(f.GetControl("TitleLabel"))
            Assert.Null(f.GetControl("NoSuchControl"))
        End Using
    End Sub

    <Fact>
    Public Sub FrmTempletParametersAndExecuteMethodEvents()
        Using f As New FrmTemplet
            f.Parameter("KeyName") = "svc"
            f.Parameter("Count") = "12"
            ' GetParameter converts the stored text to the asked type. A missing key yields the
            ' type's default (False for Boolean). Text that will not convert, "svc" as Int, yields
            ' the supplied fallback 5.
            Assert.Equal("svc", f.GetParameter("KeyName", PublicMethod.DataTypes.Text))
            Assert.Equal(12D, f.GetParameter("Count", PublicMethod.DataTypes.Numeric))
            Assert.Equal(False, f.GetParameter("Missing", PublicMethod.DataTypes.Boolean))
            Assert.Equal(5, f.GetParameter("KeyName", PublicMethod.DataTypes.Int, 5))

            Dim raised As New List(Of String)
            ' With one argument ExecuteMethod sends the form as sender. With two, the first
            ' becomes the sender and the second the event value. ExecuteMethod2 raises its own
            ' separate event.
            AddHandler f.ExecuteMethoded, Sub(s, e) raised.Add(If(TypeOf s Is String, s, "form") & ":" & e)
            AddHandler f.ExecuteMethod2ed, Sub(s, e) raised.Add("2:" & e)
            f.ExecuteMethod("PageIndexChange")
            f.ExecuteMethod("Save", "p1")
            f.ExecuteMethod2("x")
            Assert.Equal({"form:PageIndexChange", "Save:p1", "2:x"}, raised)
        End Using
    End Sub

    <Fact>
    Public Sub FrmTempletEnterMovesToTheNextFieldAndCloseDelayCloses()
        Dim f As New FrmTemplet
        Dim a As New TextBox With {.Name = "a", .TabIndex = 0}
        Dim b As New TextBox With {.Name = "b", .TabIndex = 1}
        Dim memo As New TextBox With {.Name = "memo", .TabIndex = 2, .Multiline = True, .AcceptsReturn = True}
        f.Controls.AddRange({a, b, memo})
        ' KeyReturnToTab makes Enter act like Tab. A single-line box passes focus on by TabIndex,
        ' while a multiline box that accepts returns keeps it.
        f.KeyReturnToTab()
        f.Show()
        a.Focus()
        ' OnKeyDown is protected, so reflection calls it to send Enter without a real key press.
        Dim onKeyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        onKeyDown.Invoke(a, {New KeyEventArgs(Keys.Enter)})
        Assert.Same(b, f.ActiveControl)
        memo.Focus()
        onKeyDown.Invoke(memo, {New KeyEventArgs(Keys.Enter)})
        Assert.Same(memo, f.ActiveControl)

        ' The loop pumps messages for up to 5 s so the 50 ms close can fire. Closing a shown
        ' modeless form disposes it, which is what IsDisposed checks.
        f.CloseDelay(50)
        Dim until As Date = Now.AddSeconds(5)
        Do While f.Visible AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(f.IsDisposed)
    End Sub
End Class
