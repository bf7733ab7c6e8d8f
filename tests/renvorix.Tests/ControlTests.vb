Imports renvorix

''' <summary>L4 DrawMethod, L8 ComboBox, L9 Controls.Button, L13 DataBindings.</summary>
Public Class ControlTests
    ''' <summary>
    ''' Windows Forms tests that need a visible desktop. They cover text-alignment mapping, item
    ''' lookup and selection in renvorix.ComboBox, Controls.Button painting checked by copying
    ''' screen pixels, and DataBindings writing edits back when focus leaves a control. Forms are
    ''' shown before the checks, and the button test reads real screen pixels, so an overlapping
    ''' window can change its result.
    ''' </summary>
    <Fact>
    Public Sub GetTextFormatMapsAlignmentToStringFormat()
        Dim dm As New Drawing.DrawMethod
        ' The vertical part (Top, Middle, Bottom) is checked against LineAlignment and the
        ' horizontal part (Left, Center, Right) against Alignment. Top and Left map to Near,
        ' Middle and Center to Center, Bottom and Right to Far.
        Dim fs As StringFormat = dm.GetTextFormat(ContentAlignment.BottomRight)
        Assert.Equal(StringAlignment.Far, fs.Alignment)
        Assert.Equal(StringAlignment.Far, fs.LineAlignment)
        fs = dm.GetTextFormat(ContentAlignment.MiddleLeft)
        Assert.Equal(StringAlignment.Near, fs.Alignment)
        Assert.Equal(StringAlignment.Center, fs.LineAlignment)
        fs = dm.GetTextFormat(ContentAlignment.TopCenter)
        Assert.Equal(StringAlignment.Center, fs.Alignment)
        Assert.Equal(StringAlignment.Near, fs.LineAlignment)
    End Sub

    <Fact>
    Public Sub ComboBoxAddsFindsAndSelectsItems()
        Using f As New Form, cb As New renvorix.ComboBox
            f.Controls.Add(cb)
            cb.AddItem("Apple", "1")
            cb.AddItem("Pear", "2")
            ' Inserting at 0 shifts the list to Fig, Apple, Pear, so Apple's index becomes 1 and
            ' Pear's becomes 2.
            cb.InsertItem(0, "Fig", "0")
            f.Show()
            Assert.Equal("Fig", cb.ItemText(0))
            Assert.Equal("2", cb.ItemValue(2))
            ' Index 2 holds "2", which converts to 2. Index 9 has no item, and the call is
            ' expected to give 0 instead of throwing.
            Assert.Equal(2, cb.GetValue(2, PublicMethod.DataTypes.Int))
            Assert.Equal(0, cb.GetValue(9, PublicMethod.DataTypes.Int))
            cb.SelectedValue = "1"
            Assert.Equal(1, cb.SelectedIndex)
            Assert.Equal("Apple", cb.SelectedText)
            ' Each item's row is expected to hold its value in an id column.
            Assert.Equal("1", cb.SelectedRow("id"))
            ' Neither an unknown value nor the out-of-range index 7 should throw or move the
            ' selection off Apple.
            cb.SelectedValue = "no such value"
            cb.SelectedIndex = 7
            Assert.Equal("Apple", cb.SelectedText)
            cb.SelectedIndex = 2
            Assert.Equal("2", cb.SelectedValue)
        End Using
    End Sub

    <Fact>
    Public Sub ButtonPaintsItsStyleAndGreysItsImageWhenDisabled()
        Dim style As New Controls.StyleClass
        ' All four gradient colours are red, so any background pixel is red whatever the
        ' gradient's shape.
        style.NormalBeginColor = Color.Red
        style.NormalMiddleBeginColor = Color.Red
        style.NormalMiddleEndColor = Color.Red
        style.NormalEndColor = Color.Red
        Dim img As New Bitmap(16, 16)
        Using g As Graphics = Graphics.FromImage(img)
            g.Clear(Color.Blue)
        End Using
        ' The grey copy makes a corner's colour transparent (bottom-left on Windows, top-left on Mono).
        img.SetPixel(0, 15, Color.White)
        img.SetPixel(0, 0, Color.White)
        style.NormalImage = img
        ' A borderless form at 0,0 keeps the button fully on screen for CopyFromScreen.
        Using f As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(0, 0), .FormBorderStyle = FormBorderStyle.None}
            ' Empty text keeps drawn letters off the sampled pixels.
            Dim btn As New Controls.Button With {.Style = style, .Text = "", .Size = New Size(120, 40), .Location = New Point(10, 10)}
            f.Controls.Add(btn)
            f.Show()
            ' Refresh repaints the button and DoEvents lets the paint finish before its screen
            ' area is copied.
            Dim shot As Func(Of Bitmap) = Function()
                                              btn.Refresh()
                                              Application.DoEvents()
                                              Dim bmp As New Bitmap(btn.Width, btn.Height)
                                              Using g As Graphics = Graphics.FromImage(bmp)
                                                  g.CopyFromScreen(btn.PointToScreen(Point.Empty), Point.Empty, btn.Size)
                                              End Using
                                              Return bmp
                                          End Function
            Dim normal As Bitmap = shot()
            ' Point 100,20 is expected to be background and point 12,20 to fall on the 16-pixel
            ' image drawn near the left edge.
            Assert.Equal(Color.Red.ToArgb, normal.GetPixel(100, 20).ToArgb)
            Assert.Equal(Color.Blue.ToArgb, normal.GetPixel(12, 20).ToArgb)
            btn.Enabled = False
            Dim grey As Color = shot().GetPixel(12, 20)
            ' Disabled drawing is expected to be grey, with equal red, green and blue.
            Assert.True(grey.R = grey.G AndAlso grey.G = grey.B, grey.ToString)
            ' Without a NormalImage, a selected button that is then disabled greys its SelectedImage.
            Dim paintErrors As New List(Of Exception)
            ' Paint exceptions on the UI thread go to Application.ThreadException, not to the
            ' test, so they are collected here and asserted after the handler is removed.
            Dim onError As Threading.ThreadExceptionEventHandler = Sub(s, e) paintErrors.Add(e.Exception)
            AddHandler Application.ThreadException, onError
            btn.Enabled = True
            style.NormalImage = Nothing
            style.SelectedImage = img
            btn.Selected = True
            btn.Enabled = False
            grey = shot().GetPixel(12, 20)
            style.NormalImage = img
            RemoveHandler Application.ThreadException, onError
            Assert.Empty(paintErrors)
            ' R > 0 rules out black, so a grey copy of the image must actually have been drawn.
            Assert.True(grey.R = grey.G AndAlso grey.G = grey.B AndAlso grey.R > 0, grey.ToString)
        End Using
    End Sub

    <Fact>
    Public Sub DataBindingsShowARowAndWriteEditsBackOnLostFocus()
        Dim dt As New DataTable("Goods")
        dt.Columns.Add("id", GetType(Long))
        dt.Columns.Add("Name", GetType(String))
        dt.Columns.Add("Qty", GetType(Integer))
        dt.Columns.Add("Price", GetType(Decimal))
        dt.Columns.Add("Made", GetType(Date))
        dt.Rows.Add(1L, "first", 1, 1D, #1/1/2020#)
        dt.Rows.Add(2L, "Pen", 3, 2.5D, #2/3/2021#)
        Using f As New Form
            Dim tbName As New TextBox With {.Name = "tbName"}
            Dim tbQty As New TextBox With {.Name = "tbQty"}
            Dim cbName As New renvorix.ComboBox With {.Name = "cbName"}
            Dim dtp As New DateTimePicker With {.Name = "dtp"}
            Dim nud As New NumericUpDown With {.Name = "nud", .DecimalPlaces = 2}
            f.Controls.AddRange({tbName, tbQty, cbName, dtp, nud})
            f.Show()
            ' id picks the row whose id column is 2, which is the Pen row at index 1.
            Dim db As New DataOption.DataBindings With {.DataSource = dt, .id = 2}
            db.Add(tbName, "Name")
            ' The format "000" shows Qty 3 as "003".
            db.Add(tbQty, "Qty", "000")
            db.Add(cbName, "Name")
            db.Add(dtp, "Made")
            db.Add(nud, "Price")
            Assert.Equal("Pen", tbName.Text)
            Assert.Equal("003", tbQty.Text)
            Assert.Equal("Pen", cbName.Text)
            Assert.Equal(#2/3/2021#, dtp.Value)
            Assert.Equal(2.5D, nud.Value)

            ' Moving focus from tbQty to tbName is what writes "7" into the row; the text is then
            ' shown again through the format as "007".
            tbQty.Focus()
            tbQty.Text = "7"
            tbName.Focus()
            Assert.Equal(7, dt.Rows(1)("Qty"))
            Assert.Equal("007", tbQty.Text)
            ' Both edits are written as focus passes through nud to tbQty; row 0 must stay
            ' untouched.
            tbName.Text = "Ink"
            nud.Focus()
            nud.Value = 4.25D
            tbQty.Focus()
            Assert.Equal("Ink", dt.Rows(1)("Name"))
            Assert.Equal(4.25D, dt.Rows(1)("Price"))
            Assert.Equal("first", dt.Rows(0)("Name"))

            ' Fields still null in a new row take the edits as well.
            Dim blank As DataRow = dt.Rows.Add(3L)
            ' Binds directly to row id 3, whose Qty, Made and Price are still DBNull, with values
            ' set on new controls.
            Dim qty As New DataOption.Binding(New TextBox With {.Text = "5"}) With {.DataSource = dt, .id = 3, .FieldsName = "Qty"}
            Dim made As New DataOption.Binding(New DateTimePicker With {.Value = #2/3/2021#}) With {.DataSource = dt, .id = 3, .FieldsName = "Made"}
            Dim price As New DataOption.Binding(New NumericUpDown With {.DecimalPlaces = 2, .Value = 4.25D}) With {.DataSource = dt, .id = 3, .FieldsName = "Price"}
            Assert.Empty(Answer(Sub()
                                    qty.WriteValue()
                                    made.WriteValue()
                                    price.WriteValue()
                                End Sub))
            Assert.Equal(5, blank("Qty"))
            Assert.Equal(#2/3/2021#, blank("Made"))
            Assert.Equal(4.25D, blank("Price"))
        End Using
    End Sub
End Class
