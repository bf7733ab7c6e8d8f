Imports System.IO
Imports System.IO.Compression
Public Class AppConfig
    ''' <summary>
    ''' Path remembered by LoadXML. Save() writes to it and Refresh() reloads from it, so after
    ''' Save(fn) both use fn.
    ''' </summary>
    Private xmlFileName As String = ""
    ''' <summary>
    ''' Holds every setting as one row with string columns name, Group, key and value. Groups divide
    ''' the rows into independent key spaces, so the same key may appear once in each group.
    ''' </summary>
    Public ParameterDT As DataTable = Nothing
    '组名有：appSettings，connectionStrings，mailSettings，SMSSettings
    Private t_CurGroupName As String = "appSettings"
    Public Property CurGroupName() As String
        Get
            Return t_CurGroupName
        End Get
        Set(ByVal value As String)
            t_CurGroupName = value
        End Set
    End Property
    ''' <summary>
    ''' If LoadXML fails, the error text is shown through My.MyDB.MsgBoxErr. The object is still
    ''' usable, because the failure path leaves an empty four-column table.
    ''' </summary>
    Sub New(ByVal fn As String)
        Dim restr As String = LoadXML(fn, "appSettings")
        If restr <> "Success" Then My.MyDB.MsgBoxErr(restr)
    End Sub
    Sub New(ByVal fn As String, ByVal GroupName As String)
        Dim restr As String = LoadXML(fn, GroupName)
        If restr <> "Success" Then My.MyDB.MsgBoxErr(restr)
    End Sub
    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted RowFilter literal. For example,
    ''' O'Brien becomes O''Brien, and Group='O''Brien' then matches the stored text O'Brien.
    ''' </summary>
    Private Shared Function FilterText(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function
    ''' <summary>
    ''' There are three load paths. A file ending exactly in ".xml" (a case-sensitive comparison) is
    ''' read through RSAXML. Any other existing file is treated as gzip-compressed DataTable XML. A
    ''' missing file gives an empty table, seeded from a sibling .xml file when one exists. The
    ''' function returns "Success" or an error message; it never throws.
    ''' </summary>
    Private Function LoadXML(ByVal fn As String, ByVal GroupName As String) As String
        Try
            ' Creating the folder first lets a later Save to a new path succeed without extra
            ' setup.
            If Not Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(fn))) Then Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(fn)))
            CurGroupName = GroupName
            xmlFileName = fn
            ParameterDT = New DataTable
            ParameterDT.TableName = "configuration"
            If File.Exists(fn) Then
                If Path.GetExtension(fn) = ".xml" Then
                    xmlToxmcfg(fn)
                Else
                    Dim fs As New FileStream(fn, FileMode.Open, FileAccess.Read)
                    Dim bt(fs.Length) As Byte
                    fs.Read(bt, 0, bt.Length)
                    fs.Close()
                    Dim inputData As Byte() = Decompress(bt)
                    Dim ms As New MemoryStream(inputData)
                    ' The table has no columns at this point. They come from the inline schema,
                    ' which Save writes with XmlWriteMode.WriteSchema.
                    ParameterDT.ReadXml(ms)
                    ms.Close()
                End If
            Else
                ParameterDT.Columns.Add("name", Type.GetType("System.String"))
                ParameterDT.Columns.Add("Group", Type.GetType("System.String"))
                ParameterDT.Columns.Add("key", Type.GetType("System.String"))
                ParameterDT.Columns.Add("value", Type.GetType("System.String"))
                '如果有老的Xml数据则加载之。
                Dim oldxml As String = Replace(fn, ".xmcfg", ".xml")
                If File.Exists(oldxml) Then
                    Dim lastData As New RSAXML(oldxml)
                    Dim i As Integer
                    For i = 0 To lastData.ParameterDT.Rows.Count - 1
                        Dim dr As DataRow = ParameterDT.NewRow
                        dr("name") = lastData.ParameterDT.Rows(i).Item("name")
                        dr("Group") = lastData.ParameterDT.Rows(i).Item("Group")
                        dr("key") = lastData.ParameterDT.Rows(i).Item("key")
                        dr("value") = lastData.ParameterDT.Rows(i).Item("value")
                        ParameterDT.Rows.Add(dr)
                    Next
                End If
            End If
            Return "Success"
        Catch ex As Exception
            Try
                ' Resets to an empty table with the expected columns, so lookups after a bad file
                ' return defaults instead of failing on a missing table or missing columns.
                ParameterDT = New DataTable
                ParameterDT.TableName = "configuration"
                ParameterDT.Columns.Add("name", Type.GetType("System.String"))
                ParameterDT.Columns.Add("Group", Type.GetType("System.String"))
                ParameterDT.Columns.Add("key", Type.GetType("System.String"))
                ParameterDT.Columns.Add("value", Type.GetType("System.String"))
            Catch ex2 As Exception
            End Try
            Return "参数配置文件格式不正确！！"
        End Try
    End Function
    Default Public Property Item(ByVal key As String) As String
        Get
            Return GetValue(CurGroupName, key)
        End Get
        Set(ByVal value As String)
            SetValue(CurGroupName, key, value)
        End Set
    End Property
    ''' <summary>
    ''' 索引从0开始。
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As NodeItems
        Get
            Dim v As New NodeItems
            Dim dv As New DataView()
            dv.Table = ParameterDT
            dv.RowFilter = "Group='" & FilterText(CurGroupName) & "'"
            If index < 0 Or index > dv.Count - 1 Then
                v.key = ""
                v.value = ""
            Else
                v.key = dv.Item(index).Item("key")
                v.value = dv.Item(index).Item("value")
            End If
            Return v
        End Get
        Set(ByVal value As NodeItems)
            Dim dv As New DataView()
            dv.Table = ParameterDT
            dv.RowFilter = "Group='" & FilterText(CurGroupName) & "'"
            If index >= 0 And index < dv.Count Then
                dv.Item(index).Item("key") = value.key
                dv.Item(index).Item("value") = value.value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Only the first matching row is deleted. Any duplicates of the key in the same group remain.
    ''' </summary>
    Public Sub Remove(ByVal key As String)
        Dim dv As New DataView()
        dv.Table = ParameterDT
        dv.RowFilter = "Group='" & FilterText(CurGroupName) & "' and key='" & FilterText(key) & "'"
        If dv.Count > 0 Then
            dv.Item(0).Delete()
        End If
    End Sub
    Public Sub Remove(ByVal GroupName As String, ByVal key As String)
        Dim dv As New DataView()
        dv.Table = ParameterDT
        dv.RowFilter = "Group='" & FilterText(GroupName) & "' and key='" & FilterText(key) & "'"
        If dv.Count > 0 Then
            dv.Item(0).Delete()
        End If
    End Sub
    Public Sub Clear()
        Dim dv As New DataView()
        dv.Table = ParameterDT
        dv.RowFilter = "Group='" & FilterText(CurGroupName) & "'"
        ' Each Delete drops the row from the view, because a DataView shows only current rows by
        ' default. Count therefore shrinks and the loop ends; repeatedly deleting item 0 empties
        ' the group.
        Do While dv.Count > 0
            dv.Item(0).Delete()
        Loop
    End Sub
    Public Sub Clear(ByVal GroupName As String)
        Dim dv As New DataView()
        dv.Table = ParameterDT
        dv.RowFilter = "Group='" & FilterText(GroupName) & "'"
        Do While dv.Count > 0
            dv.Item(0).Delete()
        Loop
    End Sub
    ''' <summary>
    ''' Has no RowFilter, so it removes rows from every group, not just the current one.
    ''' </summary>
    Public Sub ClearAll()
        Dim dv As New DataView()
        dv.Table = ParameterDT
        Do While dv.Count > 0
            dv.Item(0).Delete()
        Loop
    End Sub
    ''' <summary>
    ''' Replaces the in-memory table with the file contents, so any changes that were not saved are
    ''' lost.
    ''' </summary>
    Public Sub Refresh()
        Dim restr As String = LoadXML(xmlFileName, CurGroupName)
        If restr <> "Success" Then My.MyDB.MsgBoxErr(restr)
    End Sub
    Public ReadOnly Property Count() As Integer
        Get
            Dim dv As DataView = New DataView
            dv.Table = ParameterDT
            dv.RowFilter = "Group='" & FilterText(CurGroupName) & "'"
            Return dv.Count
        End Get
    End Property
    ''' <summary>
    ''' Uses the same group-relative position as the integer indexer. An index out of range returns
    ''' "".
    ''' </summary>
    Public Function GetValue(ByVal index As Integer) As String
        Dim dv As DataView = New DataView
        dv.Table = ParameterDT
        dv.RowFilter = "Group='" & FilterText(CurGroupName) & "'"
        If index < 0 Or index > dv.Count - 1 Then
            Return ""
        Else
            Return dv.Item(index).Item("value")
        End If
    End Function
    Public Function GetValue(ByVal GroupName As String, ByVal key As String) As String
        Return GetValue(GroupName, key, PublicMethod.DataTypes.String, "")
    End Function
    Public Function GetValue(ByVal key As String, ByVal dt As PublicMethod.DataTypes) As Object
        Return GetValue(CurGroupName, key, dt)
    End Function
    Public Function GetValue(ByVal key As String, ByVal dt As PublicMethod.DataTypes, ByVal dv As Object) As Object
        Return GetValue(CurGroupName, key, dt, dv)
    End Function
    ''' <summary>
    ''' Picks a default by type: "" for String, False for Boolean, 0 for Integer, and the current
    ''' time for DateTime. Any other type gets Nothing.
    ''' </summary>
    Public Function GetValue(ByVal GroupName As String, ByVal key As String, ByVal dt As PublicMethod.DataTypes) As Object
        Select Case dt
            Case PublicMethod.DataTypes.String
                Return GetValue(GroupName, key, dt, "")
            Case PublicMethod.DataTypes.Boolean
                Return GetValue(GroupName, key, dt, False)
            Case PublicMethod.DataTypes.Integer
                Return GetValue(GroupName, key, dt, 0)
            Case PublicMethod.DataTypes.DateTime
                Return GetValue(GroupName, key, dt, Now)
            Case Else
                Return GetValue(GroupName, key, dt, Nothing)
        End Select
    End Function
    ''' <summary>
    ''' Reads the first matching row's value. When the key is absent, an empty string is handed to
    ''' PublicMethod.TryCast together with the caller's default.
    ''' </summary>
    Public Function GetValue(ByVal GroupName As String, ByVal key As String, ByVal dt As PublicMethod.DataTypes, ByVal dv As Object) As Object
        Dim pm As New PublicMethod
        Dim dv1 As New DataView()
        dv1.Table = ParameterDT
        dv1.RowFilter = "Group='" & FilterText(GroupName) & "' and key='" & FilterText(key) & "'"
        If dv1.Count > 0 Then
            Return pm.TryCast(dv1.Item(0).Item("value"), dt, dv)
        Else
            Return pm.TryCast("", dt, dv)
        End If
    End Function
    ''' <summary>
    ''' Updates the first matching row in place. Otherwise it appends a new row. The call does
    ''' nothing when the table was never created.
    ''' </summary>
    Public Sub SetValue(ByVal GroupName As String, ByVal key As String, ByVal v As String)
        If ParameterDT Is Nothing Then Exit Sub
        Dim dv As New DataView()
        dv.Table = ParameterDT
        dv.RowFilter = "Group='" & FilterText(GroupName) & "' and key='" & FilterText(key) & "'"
        If dv.Count > 0 Then
            dv.Item(0).Item("value") = v
        Else
            ' The counter is seeded once per instance from My.MyDB.GetTimeID and then increases by
            ' one for each added row. For example, a seed of 500 names the next rows item500 and
            ' item501. LoadXML does not reset it.
            If LastNodeID = 0 Then
                LastNodeID = My.MyDB.GetTimeID()
            Else
                LastNodeID = LastNodeID + 1
            End If
            Dim dr As DataRow = ParameterDT.NewRow
            dr("name") = "item" & LastNodeID
            dr("Group") = GroupName
            dr("key") = key
            dr("value") = v
            ParameterDT.Rows.Add(dr)
        End If
    End Sub
    Private LastNodeID As Long
    Public Function Save() As String
        Return Save(xmlFileName)
    End Function
    ''' <summary>
    ''' Writes the whole table, with its schema, as gzip bytes. It then reloads from fn, so deleted
    ''' rows are gone from memory and xmlFileName now points to fn. It returns "Success" or the
    ''' exception message.
    ''' </summary>
    Public Function Save(ByVal fn As String) As String
        Try
            Dim compressedData As Byte()
            Dim ms As New MemoryStream()
            ParameterDT.WriteXml(ms, XmlWriteMode.WriteSchema)
            compressedData = Compress(ms.ToArray())
            File.WriteAllBytes(fn, compressedData)
            LoadXML(fn, CurGroupName)
            Return "Success"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    Public Function Compress(ByVal inputBytes As Byte()) As Byte()
        Dim outputStream As New MemoryStream()
        ' The True argument keeps outputStream open. Closing the GZipStream flushes its final
        ' block, so ToArray must run after Close or the output would be cut short.
        Dim compressStream As New GZipStream(outputStream, CompressionMode.Compress, True)
        compressStream.Write(inputBytes, 0, inputBytes.Length)
        compressStream.Close()
        Return outputStream.ToArray()
    End Function
    Public Function Decompress(ByVal inputBytes As Byte()) As Byte()
        Dim inputStream As New MemoryStream(inputBytes)
        Dim outputStream As New MemoryStream()
        Dim size As Integer = 8192
        Dim readCount As Integer = 0
        Dim buffer(size) As Byte
        Dim decompressStream As New GZipStream(inputStream, CompressionMode.Decompress)
        ' Reads decompressed data in 8192-byte chunks until Read returns 0, which marks the end of
        ' the gzip data.
        While 1 = 1
            readCount = decompressStream.Read(buffer, 0, size)
            If readCount > 0 Then
                outputStream.Write(buffer, 0, readCount)
            Else
                Exit While
            End If
        End While
        decompressStream.Close()
        Return outputStream.ToArray()
    End Function
    ''' <summary>
    ''' Rebuilds the table from scratch and copies only the four known columns from the RSAXML
    ''' reader. Nothing is written to disk until Save is called.
    ''' </summary>
    Public Sub xmlToxmcfg(ByVal xmlfn As String)
        ParameterDT = New DataTable
        ParameterDT.TableName = "configuration"
        ParameterDT.Columns.Add("name", Type.GetType("System.String"))
        ParameterDT.Columns.Add("Group", Type.GetType("System.String"))
        ParameterDT.Columns.Add("key", Type.GetType("System.String"))
        ParameterDT.Columns.Add("value", Type.GetType("System.String"))
        If File.Exists(xmlfn) Then
            Dim lastData As New RSAXML(xmlfn)
            Dim i As Integer
            For i = 0 To lastData.ParameterDT.Rows.Count - 1
                Dim dr As DataRow = ParameterDT.NewRow
                dr("name") = lastData.ParameterDT.Rows(i).Item("name")
                dr("Group") = lastData.ParameterDT.Rows(i).Item("Group")
                dr("key") = lastData.ParameterDT.Rows(i).Item("key")
                dr("value") = lastData.ParameterDT.Rows(i).Item("value")
                ParameterDT.Rows.Add(dr)
            Next
        End If
    End Sub
    ''' <summary>
    ''' A detached key/value pair returned by the integer indexer, with both parts defaulting to "".
    ''' Changing it after a read does not affect the table unless it is assigned back through the
    ''' indexer.
    ''' </summary>
    Public Class NodeItems
        Private t_key As String = ""
        Public Property key() As String
            Get
                Return t_key
            End Get
            Set(ByVal value As String)
                t_key = value
            End Set
        End Property
        Private t_value As String = ""
        Public Property value() As String
            Get
                Return t_value
            End Get
            Set(ByVal value As String)
                t_value = value
            End Set
        End Property
    End Class
End Class
