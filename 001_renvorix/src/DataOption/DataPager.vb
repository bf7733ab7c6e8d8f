Imports System
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.threading

Namespace DataOption

''' <summary>
''' Holds query settings and paging state, builds the SQL run by GetData, and optionally drives a
''' ToolStrip whose buttons and text boxes are recognised by item name.
''' </summary>
Public Class DataPager
    Private t_TableName As String = "" '要显示的表名
    ''' <summary>
    ''' 要显示的表名
    ''' </summary>
    Public Property TableName() As String
        Get
            Return t_TableName
        End Get
        Set(ByVal Value As String)
            t_TableName = Value
        End Set
    End Property
    
    Private t_SubTableName As String = "" '连接表
    ''' <summary>
    ''' 连接表
    ''' </summary>
    Public Property SubTableName() As String
        Get
            Return t_SubTableName
        End Get
        Set(ByVal Value As String)
            t_SubTableName = Value
        End Set
    End Property

    Private t_ColString As String = "*" '要检索的字段，多个请用英文的逗号分隔
    ''' <summary>
    ''' 要检索的字段，多个请用英文的逗号分隔
    ''' </summary>
    Public Property ColString() As String
        Get
            Return t_ColString
        End Get
        Set(ByVal Value As String)
            t_ColString = Value
        End Set
    End Property
    
    ''' <summary>
    ''' GetData treats this text three ways: a statement starting with select is run as is, a
    ''' template containing {PageIndex} is filled in, and anything else becomes the condition
    ''' argument of Sys_DataPage.
    ''' </summary>
    Private t_WhereString As String = "" '查询条件 注意：用单引号时必须是两个单引号才能代表
    ''' <summary>
    ''' 查询条件 注意：用单引号时必须是两个单引号才能代表
    ''' </summary>
    Public Property WhereString() As String
        Get
            Return t_WhereString
        End Get
        Set(ByVal Value As String)
            t_WhereString = Value
        End Set
    End Property

    ''' <summary>
    ''' Sent as one argument to Sys_DataPage; a third result table, when returned, is exposed
    ''' through SumDT.
    ''' </summary>
    Private t_SumKey As String = "" '汇总字段
    ''' <summary>
    ''' 汇总字段
    ''' </summary>
    Public Property SumKey() As String
        Get
            Return t_SumKey
        End Get
        Set(ByVal Value As String)
            t_SumKey = Value
        End Set
    End Property
    
    Private t_KeyName As String = "" '临时表名
    ''' <summary>
    ''' 临时表名
    ''' </summary>
    Public Property KeyName() As String
        Get
            ' The name is generated on first read from "Temp" plus My.MyDB.GetTimeID and then
            ' kept, so every page request from one instance reuses the same name; assigning ""
            ' makes the next read generate a fresh one.
            If t_KeyName = "" Then
                t_KeyName = "Temp" & My.MyDB.GetTimeID()
            End If
            Return t_KeyName
        End Get
        Set(ByVal Value As String)
            t_KeyName = Value
        End Set
    End Property
    
    ''' <summary>
    ''' Passed as text to Sys_DataPage together with KeyName.
    ''' </summary>
    Private t_KeepMinute As Integer = 20 '缓存保留的时间 默认为20 分钟
    ''' <summary>
    ''' 缓存保留的时间 默认为20 分钟
    ''' </summary>
    Public Property KeepMinute() As Integer
        Get
            Return t_KeepMinute
        End Get
        Set(ByVal Value As Integer)
            t_KeepMinute = Value
        End Set
    End Property
    
    ''' <summary>
    ''' Passed to Sys_DataPage with the page settings; 0 means all pages.
    ''' </summary>
    Private t_ShowPageCount As Integer = 0 '分页列表只显示多少页的数量 0代表全部
    ''' <summary>
    ''' 分页列表只显示多少页的数量 0代表全部
    ''' </summary>
    Public Property ShowPageCount() As Integer
        Get
            Return t_ShowPageCount
        End Get
        Set(ByVal Value As Integer)
            t_ShowPageCount = Value
        End Set
    End Property
    
    Private t_PageSize As Integer = 100 '每页显示的记录数
    ''' <summary>
    ''' 每页显示的记录数
    ''' </summary>
    Public Property PageSize() As Integer
        Get
            Return t_PageSize
        End Get
        Set(ByVal Value As Integer)
            t_PageSize = Value
        End Set
    End Property
    
    Private t_PageIndex As Integer = 1 '当前页面是第几页
    ''' <summary>
    ''' 当前页面是第几页
    ''' </summary>
    Public Property PageIndex() As Integer
        Get
            Return t_PageIndex
        End Get
        Set(ByVal Value As Integer)
            ' Also updates the page-number box once PageToolStrip has located TSB_PageTextBox.
            t_PageIndex = Value
            If ptb IsNot Nothing Then
                SetPageIndexTextBox(Value)
            End If
        End Set
    End Property
    Delegate Sub SetPageIndexTextBox_Thread(ByVal v As String)
    Private Sub SetPageIndexTextBox(ByVal v As String)
        ' The toolbar's owning form decides the thread: when called from a worker thread the
        ' update is marshalled with Invoke onto the form's UI thread, otherwise it runs directly.
        Dim frm As Form = ptb.Owner.FindForm
        If (frm.InvokeRequired = True) Then
            Dim d As SetPageIndexTextBox_Thread = AddressOf SetPageIndexTextBox_ThreadSub
            Dim args() As Object = {v}
            frm.Invoke(d, args)
        Else
            SetPageIndexTextBox_ThreadSub(v)
        End If
    End Sub
    Private Sub SetPageIndexTextBox_ThreadSub(ByVal v As String)
        ptb.Text = v
    End Sub

    ''' <summary>
    ''' Filled by GetData from the second result table; defaults to 0 when that value cannot be
    ''' read.
    ''' </summary>
    Private t_RecordCount As Integer = 0 '记录总数
    ''' <summary>
    ''' 记录总数
    ''' </summary>
    Public Property RecordCount() As Integer
        Get
            Return t_RecordCount
        End Get
        Set(ByVal Value As Integer)
            t_RecordCount = Value
        End Set
    End Property
    
    ''' <summary>
    ''' Filled by GetData; the Next button and the page box use it as the upper page limit.
    ''' </summary>
    Private t_PageCount As Integer = 0 '页面总数
    ''' <summary>
    ''' 页面总数
    ''' </summary>
    Public Property PageCount() As Integer
        Get
            Return t_PageCount
        End Get
        Set(ByVal Value As Integer)
            t_PageCount = Value
        End Set
    End Property
    
    Private t_DT As DataTable = Nothing '返回的数据集
    ''' <summary>
    ''' 返回的数据集
    ''' </summary>
    Public Property DT() As DataTable
        Get
            Return t_DT
        End Get
        Set(ByVal Value As DataTable)
            t_DT = Value
        End Set
    End Property
    
    
    Private t_SumDT As DataTable = Nothing '返回的汇总数据表
    ''' <summary>
    ''' 返回的汇总数据表
    ''' </summary>
    Public ReadOnly Property SumDT() As DataTable
        Get
            Return t_SumDT
        End Get
    End Property
    
    Private t_DS As DataSet = Nothing '返回的数据集
    ''' <summary>
    ''' 返回的数据集
    ''' </summary>
    Public ReadOnly Property DS() As DataSet
        Get
            Return t_DS
        End Get
    End Property
    
    Private t_DataOption As SuperOption = Nothing '数据处理
    ''' <summary>
    ''' 数据处理
    ''' </summary>
    Public Property DataOption() As SuperOption
        Get
            If t_DataOption Is Nothing Then
                t_DataOption = My.MyDB.GetDataOption()
            End If
            Return t_DataOption
        End Get
        Set(ByVal Value As SuperOption)
            t_DataOption = Value
        End Set
    End Property
    ''' <summary>
    ''' 获取数据
    ''' </summary>
    Public Function GetData() As ReturnResult
        If KeyName = "" Then
            KeyName = "Temp" & My.MyDB.GetTimeID()
        End If
        ' With "select * from T" as WhereString, a is 0 and b is -1, so the text runs unchanged;
        ' select found after position 4, or any {keyname} in the text, sends it down the other
        ' paths.
        Dim a As Integer = LCase(WhereString).IndexOf("select")
        Dim b As Integer = LCase(WhereString).IndexOf("{keyname}")
        Dim t_SQL As String
        If a >= 0 And a < 5 And b = -1 Then
            '表示参数值理传入的存储过程
            t_SQL = WhereString
        Else
            ' A template has its placeholders filled in; with PageIndex 3 and PageSize 100,
            ' "{PageIndex},{PageSize}" becomes "3,100". Otherwise a call to Sys_DataPage is built
            ' with ten quoted arguments in fixed order, each string setting having its single
            ' quotes doubled so it stays inside its literal.
            If WhereString.IndexOf("{PageIndex}") <> -1 Then
                '表示已经加入了临时表
                t_SQL = Replace(WhereString, "{PageIndex}", PageIndex)
                t_SQL = Replace(t_SQL, "{PageSize}", PageSize)
                t_SQL = Replace(t_SQL, "{KeyName}", KeyName)
            Else
                '表示只有WhereString有效
                t_SQL = "Sys_DataPage '" & Replace(TableName, "'", "''") & "'," _
                & "'" & Replace(SubTableName, "'", "''") & "'," _
                & "'" & Replace(ColString, "'", "''") & "'," _
                & "'" & Replace(WhereString, "'", "''") & "'," _
                & "'" & Replace(SumKey, "'", "''") & "'," _
                & "'" & KeepMinute & "'," _
                & "'" & ShowPageCount & "'," _
                & "'" & Replace(KeyName, "'", "''") & "'," _
                & "'" & PageIndex & "'," _
                & "'" & PageSize & "'"
            End If
        End If
        ' DataOption is created through My.MyDB.GetDataOption on first use when none was assigned.
        Dim rst As ReturnResult = Me.DataOption.ExecuteSQL(t_SQL)
        ' State is updated only when Message is exactly "Success"; otherwise DT, DS and the counts
        ' keep their previous values and the caller must inspect the returned result.
        If rst.Message = "Success" Then
            ' The second table's first row is expected to hold RecordCount and PageCount; a
            ' missing row or column falls back to 0 records and 1 page. With a single table the
            ' counts keep their old values.
            If rst.DataSet.Tables.Count > 1 Then
                Try
                    t_RecordCount = rst.DataSet.Tables(1).Rows(0)("RecordCount")
                Catch ex As Exception
                    t_RecordCount = 0
                End Try
                Try
                    t_PageCount = rst.DataSet.Tables(1).Rows(0)("PageCount")
                Catch ex As Exception
                    t_PageCount = 1
                End Try
            End If
            t_DT = rst.DT
            t_DS = rst.DataSet
            ' SumDT is replaced only when a third table exists, so a result without one leaves the
            ' previous summary table in place.
            If rst.DataSet.Tables.Count > 2 Then
                t_SumDT = rst.DataSet.Tables(2)
            End If
        End If
        Return rst
    End Function
    ''' <summary>
    ''' Page-number and page-size boxes located by PageToolStrip; both stay Nothing until it is set.
    ''' </summary>
    Private ptb As ToolStripTextBox = Nothing
    Private pstb As ToolStripTextBox = Nothing
    Private t_PageToolStrip As ToolStrip = Nothing '分页工具栏 设置该值以自动生成

    ''' <summary>
    ''' 分页工具栏 设置该值以自动生成
    ''' </summary>
    Public Property PageToolStrip() As ToolStrip
        Get
            Return t_PageToolStrip
        End Get
        Set(ByVal Value As ToolStrip)
            ' Items are matched by Name: TSB_Prev, TSB_Next, TSB_PageTextBox and
            ' TSB_PageSizeTextBox; other items are ignored, and each assignment adds handlers to
            ' the matching items.
            t_PageToolStrip = Value
            For i As Integer = 0 To t_PageToolStrip.Items.Count - 1
                Select Case t_PageToolStrip.Items(i).Name
                    Case "TSB_Prev"
                        AddHandler t_PageToolStrip.Items.Item(i).Click, AddressOf TSB_Prev_Click
                    Case "TSB_Next"
                        AddHandler t_PageToolStrip.Items.Item(i).Click, AddressOf TSB_Next_Click
                    Case "TSB_PageTextBox"
                        ptb = CType(t_PageToolStrip.Items.Item(i), ToolStripTextBox)
                        ptb.Text = PageIndex
                        AddHandler ptb.KeyDown, AddressOf TSB_PageTextBox_KeyDown
                    Case "TSB_PageSizeTextBox"
                        pstb = CType(t_PageToolStrip.Items.Item(i), ToolStripTextBox)
                        pstb.Text = PageSize
                        AddHandler pstb.LostFocus, AddressOf TSB_PageSizeTextBox_LostFocus
                End Select
            Next
        End Set
    End Property
    Private Sub TSB_Prev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If PageIndex > 1 Then
            PageIndex = PageIndex - 1
            ' The form holding the toolbar must be a FrmTemplet; it is asked to run
            ' PageIndexChange after the page moves.
            CType(PageToolStrip.FindForm, FrmTemplet).ExecuteMethod("PageIndexChange")
        End If
    End Sub
    Private Sub TSB_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Stops at PageCount, so before a successful GetData, while PageCount is still 0, this
        ' button does nothing.
        If PageIndex < PageCount Then
            PageIndex = PageIndex + 1
            CType(PageToolStrip.FindForm, FrmTemplet).ExecuteMethod("PageIndexChange")
        End If
    End Sub
    Private Sub TSB_PageTextBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Only a number from 1 to PageCount is accepted; with 4 pages, entering 5 shows the
            ' error and keeps the current page.
            If Not IsNumeric(ptb.Text) Then
                My.MyDB.MsgBoxErr("无效的页码！！")
                Return
            End If
            ' A fraction is rounded by the conversion, so "2.6" becomes page 3.
            Dim p As Integer = CType(ptb.Text, Integer)
            If p < 1 Or p > PageCount Then
                My.MyDB.MsgBoxErr("无效的页码！！")
                Return
            End If
            PageIndex = p
            CType(PageToolStrip.FindForm, FrmTemplet).ExecuteMethod("PageIndexChange")
        End If
    End Sub
    Private Sub TSB_PageSizeTextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Normalises the size: non-numeric text becomes 0, negatives become positive and anything
        ' under 5 becomes 5; "-3" ends as 5 and "-40" as 40.
        If Not IsNumeric(pstb.Text) Then
            pstb.Text = 0
        End If
        pstb.Text = Math.Abs(CType(pstb.Text, Integer))
        If CType(pstb.Text, Integer) < 5 Then
            pstb.Text = 5
        End If
        pstb.Text = CType(pstb.Text, Integer)
        ' Only PageSize changes here; no data is fetched until the next GetData.
        PageSize = pstb.Text
    End Sub
End Class

End Namespace
