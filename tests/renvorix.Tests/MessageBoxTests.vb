''' <summary>
''' Checks the three MyDB message boxes in one call chain. Each box's PictureBox image is collected
''' and Button1 is pressed. Then the test asserts the shown texts, an OK result and a non-null icon
''' for each box. MsgBoxSaveSuccess supplies its own fixed save-success text.
''' </summary>
Public Class MessageBoxTests
    <Fact>
    Public Sub ThreeMessageBoxesShowTheirTextAndIcon()
        Dim icons As New List(Of Image)
        Dim look As Action(Of Form) = Sub(f)
                                          icons.Add(CType(f.Controls.Find("PictureBox1", True)(0), PictureBox).Image)
                                          Click("Button1")(f)
                                      End Sub
        Dim results As New List(Of DialogResult)
        Dim texts = Answer(Sub()
                               results.Add(renvorix.My.MyDB.MsgBox("hello"))
                               results.Add(renvorix.My.MyDB.MsgBoxErr("broken"))
                               results.Add(renvorix.My.MyDB.MsgBoxSaveSuccess())
                           End Sub, look, look, look)
        Assert.Equal({"hello", "broken", "保存成功！"}, texts)
        Assert.All(results, Sub(r) Assert.Equal(DialogResult.OK, r))
        Assert.All(icons, Sub(i) Assert.NotNull(i))
    End Sub
End Class
