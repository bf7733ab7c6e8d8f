' Extends the WinForms ComboBox so that its items live in a bound DataTable or DataView, reached
' through DataSource. AddItem and InsertItem create a two-column string table on first use and
' then insert rows into it. ItemText, ItemValue and GetValue read cells back by row index. The
' shadowed selection properties add range and existence checks before they reach the base control.
' In Flat style, WndProc draws a black border after the base control paints.
Imports System.ComponentModel

Public Class ComboBox
    Inherits System.Windows.Forms.ComboBox


    ''' <summary>
    ''' Sets default column names so that InsertItem always has names for the table it may create.
    ''' </summary>
    Public Sub New()
        If Me.DisplayMember = "" Then Me.DisplayMember = "Name"
        If Me.ValueMember = "" Then Me.ValueMember = "id"
    End Sub


    '添加一个数据行到ComboBox
    Public Sub AddItem(ByVal text As String, ByVal value As String)
        ' Appending means inserting at the current item count.
        InsertItem(Me.Items.Count, text, value)
    End Sub
    Public Sub InsertItem(ByVal index As Integer, ByVal text As String, ByVal value As String)
        ' The table is created only when no source is bound. Its column names are taken from
        ' DisplayMember and ValueMember at this moment, so those members must still match these
        ' columns when rows are later added or read.
        If Me.DataSource Is Nothing Then
            If Me.DisplayMember = "" Then Me.DisplayMember = "Name"
            If Me.ValueMember = "" Then Me.ValueMember = "id"
            Dim tmpDT As System.Data.DataTable
            tmpDT = New System.Data.DataTable("TmpDT")
            tmpDT.Columns.Add(Me.DisplayMember, System.Type.GetType("System.String"))
            tmpDT.Columns.Add(Me.ValueMember, System.Type.GetType("System.String"))
            Me.DataSource = tmpDT
        End If
        Dim dsTypeName As String
        ' Dispatch is on the exact runtime type name. Only a plain DataTable or DataView gets a
        ' row; a derived table type, or any other source, matches no case, and nothing is
        ' inserted.
        dsTypeName = Me.DataSource.GetType().Name
        Select Case dsTypeName
            Case "DataTable"
                Dim dr As System.Data.DataRow
                ' DataSource is typed Object, so NewRow and Rows are late-bound calls. The new row
                ' comes from the source table itself, so its schema always matches.
                dr = Me.DataSource.NewRow()
                dr(Me.DisplayMember) = text
                dr(Me.ValueMember) = value
                Me.DataSource.Rows.InsertAt(dr, index)
            Case "DataView"
                Dim dv As System.Data.DataView = Me.DataSource
                Dim dr As System.Data.DataRow
                dr = dv.Table.NewRow()
                dr(Me.DisplayMember) = text
                dr(Me.ValueMember) = value
                ' For a view, the row goes into the underlying table, so the view's RowFilter can
                ' leave it out of the list.
                dv.Table.Rows.InsertAt(dr, index)
        End Select
    End Sub
    '获取指定数据行的显示文本
    Public Function ItemText(ByVal index As Integer) As String
        Try
            Dim dsTypeName As String
            dsTypeName = Me.DataSource.GetType().Name
            Select Case dsTypeName
                Case "DataTable"
                    ' The & "" concatenation forces the cell into a String. The index counts raw
                    ' table rows here.
                    Return CType(Me.DataSource, DataTable).Rows(index)(Me.DisplayMember) & ""
                Case "DataView"
                    ' For a view, the index counts rows in the view's own order, after its sort
                    ' and filter.
                    Return CType(Me.DataSource, DataView).Item(index)(Me.DisplayMember) & ""
                Case Else
                    Return ""
            End Select
        Catch ex As Exception
            ' Errors go to My.MyDB.MsgBoxErr and then become an empty string. These include an
            ' out-of-range index, or no DataSource, where GetType fails on Nothing.
            My.MyDB.MsgBoxErr(ex.Message)
            Return ""
        End Try
    End Function
    '获取指定数据行的真实值（数字型或字符串型）
    Public Function ItemValue(ByVal index As Integer) As Object
        ' Returns the raw cell, which may be DBNull. Any error gives Nothing silently, unlike
        ' ItemText.
        Try
            Dim dsTypeName As String
            dsTypeName = Me.DataSource.GetType().Name
            Select Case dsTypeName
                Case "DataTable"
                    Return CType(Me.DataSource, DataTable).Rows(index)(Me.ValueMember)
                Case "DataView"
                    Return CType(Me.DataSource, DataView).Item(index)(Me.ValueMember)
                Case Else
                    Return Nothing
            End Select
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetValue(ByVal index As Integer, ByVal dt As PublicMethod.DataTypes) As Object
        ' Picks a per-type third argument for the overload below: "" for String, False for
        ' Boolean, Now for DateAndTime, 0 for Int, and Nothing for anything else.
        Select Case dt
            Case renvorix.PublicMethod.DataTypes.String
                Return GetValue(index, dt, "")
            Case renvorix.PublicMethod.DataTypes.Boolean
                Return GetValue(index, dt, False)
            Case renvorix.PublicMethod.DataTypes.DateAndTime
                Return GetValue(index, dt, Now)
            Case renvorix.PublicMethod.DataTypes.Int
                Return GetValue(index, dt, 0)
            Case Else
                Return GetValue(index, dt, Nothing)
        End Select
    End Function
    Public Function GetValue(ByVal index As Integer, ByVal dt As PublicMethod.DataTypes, ByVal dv As Object) As Object
        Dim pm = New PublicMethod()
        ' The conversion is done by PublicMethod.TryCast on a fresh instance, applied to
        ' ItemValue's raw cell.
        Return pm.TryCast(ItemValue(index), dt, dv)
    End Function

    <Category("扩展属性"), Browsable(False), Localizable(True), Description("选中的数据行")> _
    Public ReadOnly Property SelectedRow() As System.Data.DataRow
        Get
            If Me.SelectedItem Is Nothing Then Return Nothing
            ' Items are DataRowView objects when the control is bound to a DataTable or DataView.
            ' Any other item type gives Nothing.
            If Me.SelectedItem.GetType().Name = "DataRowView" Then
                Return CType(Me.SelectedItem, DataRowView).Row
            Else
                Return Nothing
            End If
        End Get
    End Property
    <Category("扩展属性"), Browsable(False), Localizable(True), Description("选中的列表项的文本")> _
    Public Shadows Property SelectedText() As String
        Get
            ' Shadows the base SelectedText, so code holding a base ComboBox reference still
            ' reaches the base member. This getter reads the DisplayMember cell of SelectedRow. It
            ' relies on the selected item being a DataRowView.
            Dim tv As Integer = Me.SelectedIndex
            If tv >= 0 Then
                Return Me.SelectedRow(Me.DisplayMember) & ""
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            ' The setter writes the control's Text, not a highlighted part of it.
            MyBase.Text = value
        End Set
    End Property

    Public Shadows Property SelectedIndex() As Integer
        Get
            Return MyBase.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            ' Out-of-range values are ignored, including -1. With 3 items, only 0, 1 and 2 change
            ' the selection, so this property cannot clear it.
            If value >= 0 And value < Me.Items.Count Then
                MyBase.SelectedIndex = value
            End If
        End Set
    End Property
    Public Shadows Property SelectedValue() As Object
        Get
            Return MyBase.SelectedValue
        End Get
        Set(ByVal value As Object)
            ' Assigns to the base only when some row has this value, so an unknown value leaves
            ' the selection unchanged.
            If Me.DataSource Is Nothing Then Return
            Try
                Dim dv As New System.Data.DataView
                Dim tableTypeName As String
                tableTypeName = Me.DataSource.GetType().Name
                Select Case tableTypeName
                    Case "DataTable"
                        ' The filter is applied to a copy, so setting RowFilter never alters the
                        ' bound table or view.
                        dv.Table = CType(Me.DataSource, DataTable).Copy()
                    Case "DataView"
                        dv.Table = CType(Me.DataSource, DataView).Table.Copy()
                    Case Else
                        Return
                End Select
                Dim vcindex As Integer
                ' If ValueMember is not a column, IndexOf gives -1 and Columns(-1) throws. The
                ' catch below swallows that, and nothing is selected.
                vcindex = dv.Table.Columns.IndexOf(Me.ValueMember)
                Select Case dv.Table.Columns(vcindex).DataType.Name
                    ' Numeric columns get an unquoted filter: ValueMember "id" with value 5 gives
                    ' id=5. Other types are quoted with single quotes doubled: O'Neil gives
                    ' id='O''Neil'. A Double column takes the quoted path.
                    Case "Int64", "Int32", "Int16", "Decimal"
                        dv.RowFilter = Me.ValueMember + "=" & value
                    Case Else
                        dv.RowFilter = Me.ValueMember + "='" & Replace(value & "", "'", "''") & "'"
                End Select
                If (dv.Count > 0) Then
                    MyBase.SelectedValue = value
                End If

            Catch ex As Exception

            End Try

        End Set
    End Property

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The base runs first so that the border is drawn over its painting. Only the two listed
        ' message codes trigger the border.
        MyBase.WndProc(m)
        If Me.FlatStyle <> Windows.Forms.FlatStyle.Flat Then Return
        Dim g As Graphics
        If m.Msg = &HF OrElse m.Msg = &H133 Then
            g = Me.CreateGraphics()
            ' Width-1 and Height-1 keep the one-pixel outline inside the control: on a control 100
            ' pixels wide, the right edge lands at x=99.
            g.DrawRectangle(System.Drawing.Pens.Black, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            g.Dispose()
        End If
    End Sub

End Class
