Imports System
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

Namespace DataOption
''' <summary>
''' 绑定数据
''' </summary>
Public Class DataBindings
    ''' <summary>
    ''' Keyed by the control's Name, so a second Add for the same name never creates another
    ''' Binding; it only re-reads the existing one, and two controls sharing one Name share one
    ''' entry.
    ''' </summary>
    Private h As New Hashtable
    ''' <summary>
    ''' Passes an empty format string, which makes ReadValue and WriteValue skip formatting
    ''' entirely.
    ''' </summary>
    Public Sub Add(ByVal b_Control As Control, ByVal FieldsName As String)
        Add(b_Control, FieldsName, "")
    End Sub
    ''' <summary>
    ''' DataSource must be set before any Add; without it the error is shown and nothing is bound. A
    ''' new Binding copies DataSource and id at this moment, so changing them later does not affect
    ''' bindings already added.
    ''' </summary>
    Public Sub Add(ByVal b_Control As Control, ByVal FieldsName As String, ByVal FormatString As String)
        If DataSource Is Nothing Then
            My.MyDB.MsgBoxErr("没有指定数据行或指定的数据行无效！！")
            Exit Sub
        End If
        ' A missing key yields Nothing from the Hashtable, which selects the branch that creates
        ' the binding.
        Dim o As Object = h(b_Control.Name)
        If o Is Nothing Then
            Dim ob As New Binding(b_Control)
            ob.DataSource = DataSource
            ob.id = id
            ob.FieldsName = FieldsName
            ob.FormatString = FormatString
            h.Add(b_Control.Name, ob)
            ' Reads the field into the control right after registering it, so the control shows
            ' the row value without a separate call.
            ob.ReadValue()
        Else
            ' For a name already bound, the FieldsName and FormatString passed here are not
            ' applied; only a re-read of the stored binding happens.
            CType(o, Binding).ReadValue()
        End If
    End Sub
    ''' <summary>
    ''' Each binding detaches its LostFocus handler before the table is emptied, so cleared controls
    ''' stop writing back to the data.
    ''' </summary>
    Public Sub Clear()
        Dim t As System.Collections.IDictionaryEnumerator = h.GetEnumerator, ob As Binding
        While t.MoveNext
            ob = t.Value
            ob.Remove()
            ob = Nothing
        End While
        h.Clear()
    End Sub

    Private t_DataSource As DataTable = Nothing '行数据
    ''' <summary>
    ''' 行数据
    ''' </summary>
    Property DataSource() As DataTable
        Get
            Return t_DataSource
        End Get
        Set(ByVal Value As DataTable)
            t_DataSource = Value
        End Set
    End Property
    ''' <summary>
    ''' Copied into every Binding made by Add; 0 makes the binding locate its row through the id of
    ''' the table's first row.
    ''' </summary>
    Private t_id As Long = 0 '要读写的数据行ID，在同时对多行操作时使用，不设定时以第一行为准
    ''' <summary>
    ''' 要读写的数据行ID，在同时对多行操作时使用，不设定时以第一行为准
    ''' </summary>
    Property id() As Long
        Get
            Return t_id
        End Get
        Set(ByVal Value As Long)
            t_id = Value
        End Set
    End Property
End Class
''' <summary>
''' 控件与数据字段的绑定，控件失去焦点时写回数据
''' </summary>
Public Class Binding
    ''' <summary>
    ''' 创建新实例
    ''' </summary>
    Sub New(ByVal b_Control As Control)
        ' The LostFocus handler is wired here, so every Binding writes back as soon as its control
        ' loses focus until Remove is called.
        Control = b_Control
        AddHandler Control.LostFocus, AddressOf Control_LostFocus
    End Sub
    Private Sub Control_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        ' The sender is ignored; the write always goes through the Control property.
        WriteValue()
    End Sub
    ''' <summary>
    ''' 读数据到控件
    ''' </summary>
    Sub ReadValue()
        ' Each guard branch is empty, so a missing control, table, row set or field name makes
        ' ReadValue return silently with no message.
        If Control Is Nothing Then
            '未指定绑定控件

        ElseIf DataSource Is Nothing Then
            '数据源无效
        ElseIf DataSource.Rows.Count = 0 Then
            '没有数据行
        ElseIf FieldsName = "" Then
            '未指定需要绑定的字段名
        Else
            Try
                ' A DataView filter selects the target row by its id column. With id 0 and a first
                ' row whose id is 17, the filter becomes "id=17" and dv(0) is that row; a table
                ' without an id column throws into the catch below.
                Dim dv As New DataView
                dv.Table = DataSource
                If id = 0 Then
                    dv.RowFilter = "id=" & DataSource.Rows(0)("id")
                Else
                    dv.RowFilter = "id=" & id
                End If

                ' Dispatch is by exact full type name, so any control type not listed, including
                ' other TextBox subclasses, is left unchanged.
                Select Case Control.GetType.FullName
                    Case "System.Windows.Forms.TextBox", "System.Windows.Forms.ComboBox", "renvorix.ComboBox"
                        '文本类
                        If FormatString <> "" Then
                            ' Uses the Visual Basic Format function; a value 3.5 with FormatString
                            ' "0.00" shows "3.50".
                            Control.Text = Format(dv(0)(FieldsName), FormatString)
                        Else
                            ' Appending an empty string turns a DBNull cell into empty text
                            ' instead of throwing.
                            Control.Text = dv(0)(FieldsName) & ""
                        End If
                    Case "System.Windows.Forms.DateTimePicker"
                        Dim t As DateTimePicker = Control
                        ' A DBNull cell or a value outside the control's range throws here and is
                        ' reported by the catch.
                        t.Value = dv(0)(FieldsName)
                    Case "System.Windows.Forms.NumericUpDown"
                        Dim t As NumericUpDown = Control
                        t.Value = dv(0)(FieldsName)
                End Select
            Catch ex As Exception
                ' Failures, including a filter that matches no row so dv(0) does not exist, are
                ' shown in a message box rather than passed to the caller.
                My.MyDB.MsgBoxErr(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' 写数据
    ''' </summary>
    Sub WriteValue()
        ' Uses the same silent guards and the same id filter as ReadValue, so reading and writing
        ' address one row.
        If Control Is Nothing Then
            '未指定绑定控件
        ElseIf DataSource Is Nothing Then
            '数据源无效
        ElseIf DataSource.Rows.Count = 0 Then
            '没有数据行
        ElseIf FieldsName = "" Then
            '未指定需要绑定的字段名
        Else
            Try
                Dim dv As New DataView
                dv.Table = DataSource
                If id = 0 Then
                    dv.RowFilter = "id=" & DataSource.Rows(0)("id")
                Else
                    dv.RowFilter = "id=" & id
                End If

                Select Case Control.GetType.FullName
                    Case "System.Windows.Forms.TextBox", "System.Windows.Forms.ComboBox", "renvorix.ComboBox"
                        ' The conversion target comes from the current cell value, or from the
                        ' column's declared type when the cell is DBNull, so an empty Int32 cell
                        ' still gets integer handling.
                        Dim tf As String = "", tv As Object = dv(0)(FieldsName)
                        If tv Is DBNull.Value Then
                            tf = DataSource.Columns(FieldsName).DataType.Name
                        Else
                            tf = tv.GetType.Name
                        End If
                        Select Case tf
                            Case "Int16", "Int32"
                                ' Non-numeric text is replaced by 0 in the control before
                                ' conversion; typing "abc" into an Int32 field stores 0 and leaves
                                ' "0" on screen.
                                If Not IsNumeric(Control.Text) Then Control.Text = 0
                                If FormatString <> "" Then
                                    Control.Text = Format(CInt(Control.Text), FormatString)
                                End If
                                ' The cell is assigned only when it is DBNull or holds a different
                                ' number, so leaving the control unchanged does not write to the
                                ' row.
                                If IsDBNull(dv(0)(FieldsName)) OrElse dv(0)(FieldsName) <> CInt(Control.Text) Then
                                    dv(0)(FieldsName) = CInt(Control.Text)
                                End If
                            ' Int64, Decimal, Double and Single repeat the integer steps with
                            ' CLng, CDec, CDbl and CSng, so a fraction typed into a Long field is
                            ' rounded by CLng.
                            Case "Int64"
                                If Not IsNumeric(Control.Text) Then Control.Text = 0
                                If FormatString <> "" Then
                                    Control.Text = Format(CLng(Control.Text), FormatString)
                                End If
                                If IsDBNull(dv(0)(FieldsName)) OrElse dv(0)(FieldsName) <> CLng(Control.Text) Then
                                    dv(0)(FieldsName) = CLng(Control.Text)
                                End If
                            Case "Decimal"
                                If Not IsNumeric(Control.Text) Then Control.Text = 0
                                If FormatString <> "" Then
                                    Control.Text = Format(CDec(Control.Text), FormatString)
                                End If
                                If IsDBNull(dv(0)(FieldsName)) OrElse dv(0)(FieldsName) <> CDec(Control.Text) Then
                                    dv(0)(FieldsName) = CDec(Control.Text)
                                End If
                            Case "Double"
                                If Not IsNumeric(Control.Text) Then Control.Text = 0
                                If FormatString <> "" Then
                                    Control.Text = Format(CDbl(Control.Text), FormatString)
                                End If
                                If IsDBNull(dv(0)(FieldsName)) OrElse dv(0)(FieldsName) <> CDbl(Control.Text) Then
                                    dv(0)(FieldsName) = CDbl(Control.Text)
                                End If
                            Case "Single"
                                If Not IsNumeric(Control.Text) Then Control.Text = 0
                                If FormatString <> "" Then
                                    Control.Text = Format(CSng(Control.Text), FormatString)
                                End If
                                If IsDBNull(dv(0)(FieldsName)) OrElse dv(0)(FieldsName) <> CSng(Control.Text) Then
                                    dv(0)(FieldsName) = CSng(Control.Text)
                                End If
                            Case "String" '文本类型
                                If FormatString <> "" Then
                                    ' With a format set, the formatted text is stored first; the
                                    ' comparison below then stores the raw text whenever the two
                                    ' differ.
                                    dv(0)(FieldsName) = Format(Control.Text, FormatString)
                                End If
                                If (dv(0)(FieldsName) & "") <> Control.Text Then
                                    dv(0)(FieldsName) = Control.Text
                                End If
                            ' Any other column type, such as DateTime or Boolean, gets the raw
                            ' text and relies on the DataTable to convert it; a failed conversion
                            ' is caught and shown.
                            Case Else
                                If (dv(0)(FieldsName) & "") <> Control.Text Then
                                    dv(0)(FieldsName) = Control.Text
                                End If
                        End Select
                    Case "System.Windows.Forms.DateTimePicker"
                        Dim t As DateTimePicker = Control
                        ' Picker and spinner values are written without conversion, again only
                        ' when the cell is DBNull or different.
                        If IsDBNull(dv(0)(FieldsName)) OrElse dv(0)(FieldsName) <> t.Value Then
                            dv(0)(FieldsName) = t.Value
                        End If
                    Case "System.Windows.Forms.NumericUpDown"
                        Dim t As NumericUpDown = Control
                        If IsDBNull(dv(0)(FieldsName)) OrElse dv(0)(FieldsName) <> t.Value Then
                            dv(0)(FieldsName) = t.Value
                        End If
                End Select
            Catch ex As Exception
                ' Write errors are only displayed; the control keeps its text and the cell keeps
                ' its previous value.
                My.MyDB.MsgBoxErr(ex.Message)
            End Try
        End If
    End Sub
    Private t_Control As Control = Nothing '要绑定的控件
    ''' <summary>
    ''' 要绑定的控件
    ''' </summary>
    Property Control() As Control
        Get
            Return t_Control
        End Get
        Set(ByVal Value As Control)
            t_Control = Value
        End Set
    End Property
    Private t_DataSource As DataTable = Nothing '行数据
    ''' <summary>
    ''' 行数据
    ''' </summary>
    Property DataSource() As DataTable
        Get
            Return t_DataSource
        End Get
        Set(ByVal Value As DataTable)
            t_DataSource = Value
        End Set
    End Property
    ''' <summary>
    ''' 0 means use the first row of DataSource; set it when several rows share one table, as
    ''' DataBindings does from its own id.
    ''' </summary>
    Private t_id As Long = 0 '唯一标识 在列表中需要指定 记录id 其他则不需要设定
    ''' <summary>
    ''' 唯一标识 在列表中需要指定 记录id 其他则不需要设定
    ''' </summary>
    Property id() As Long
        Get
            Return t_id
        End Get
        Set(ByVal Value As Long)
            t_id = Value
        End Set
    End Property
    Private t_FieldsName As String = ""
    ''' <summary>
    ''' 要绑定的字段名
    ''' </summary>
    Property FieldsName() As String
        Get
            Return t_FieldsName
        End Get
        Set(ByVal Value As String)
            t_FieldsName = Value
        End Set
    End Property
    Private t_FormatString As String = ""
    ''' <summary>
    ''' 格式化字符串
    ''' </summary>
    Property FormatString() As String
        Get
            Return t_FormatString
        End Get
        Set(ByVal Value As String)
            t_FormatString = Value
        End Set
    End Property
    ''' <summary>
    ''' Only the LostFocus handler is detached; the Binding still holds its control and table
    ''' references.
    ''' </summary>
    Public Sub Remove()
        RemoveHandler Control.LostFocus, AddressOf Control_LostFocus
    End Sub
End Class
End Namespace
