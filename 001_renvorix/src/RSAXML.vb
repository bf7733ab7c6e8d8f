' Keeps grouped key/value settings in an XML document that is stored encrypted, either in a file
' or in a byte array, and exposes them through a DataTable. LoadXML reads the text, decrypts it
' with an RSA key from the resources, and flattens each group element's children into rows of
' name, Group, key and value. The getters, setters, Remove and Clear work only on that table. Save
' writes the table back into XML elements, encrypts the whole root element and stores the result,
' then calls LoadXML again so the document and table are decrypted and rebuilt. Refresh or any
' other reload drops table edits that were not saved.
Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports System.Windows.Forms

Public Class RSAXML
    ''' <summary>
    ''' Shared by every load and save; LoadXml replaces its content, and after Save its root stays
    ''' the EncryptedData element until LoadXML decrypts it again.
    ''' </summary>
    Private xmldoc As New XmlDocument
    ''' <summary>
    ''' Target of Save() and Refresh(); an empty name means the document lives in xmldocbyte instead
    ''' of a file.
    ''' </summary>
    Private xmlFileName As String = ""
    ''' <summary>
    ''' Decrypted root element; Remove and Clear empty it so that the next Save rebuilds the XML
    ''' only from the table rows that remain.
    ''' </summary>
    Private RootElement As XmlElement
    Private rsa As RSACryptoServiceProvider
    ''' <summary>
    ''' Working copy of all settings, one row per entry with columns name, Group, key and value;
    ''' every LoadXML builds it again from scratch.
    ''' </summary>
    Public ParameterDT As DataTable = Nothing
    ''' <summary>
    ''' Holds the encrypted document in byte-array mode; Save overwrites it when no file name is
    ''' used.
    ''' </summary>
    Public xmldocbyte As Byte()
    ''' <summary>
    ''' Group used by the indexers, Count, Clear(), Remove(key) and the short GetValue overloads;
    ''' LoadXML sets it to the group passed in.
    ''' </summary>
    Private t_CurGroupName As String = "appSettings"
    ''' <summary>
    ''' Numeric suffix for the element names of new rows; 0 means not yet seeded, and Save resets it
    ''' to 0.
    ''' </summary>
    Private LastNodeID As Long = 0
    Public Property CurGroupName() As String
        Get
            Return Me.t_CurGroupName
        End Get
        Set(ByVal value As String)
            Me.t_CurGroupName = value
        End Set
    End Property
#Region "创建实例和初始化"
    Shared Sub New()
        ' Mono's CryptoConfig has no entry for the AES-256 URL that EncryptedXml encrypts with, so
        ' DecryptDocument would find no symmetric algorithm.
        CryptoConfig.AddAlgorithm(GetType(RijndaelManaged), EncryptedXml.XmlEncAES256Url)
    End Sub
    ''' <summary>
    ''' Byte-array mode: on a load failure the error is shown and the bytes are replaced by an empty
    ''' array, so LoadXML takes its under-30-bytes branch and the object starts with an empty
    ''' appSettings group.
    ''' </summary>
    Public Sub New(ByVal xmlbyte As Byte())
        xmldocbyte = xmlbyte
        Dim msg As String = LoadXML("", "appSettings")
        If msg <> "Success" Then
            My.MyDB.MsgBoxErr(msg)
            xmldocbyte = New Byte() {}
            LoadXML("", "appSettings")
        End If
    End Sub
    Public Sub New(ByVal fn As String)
        '这个重载用于存放参数,如果文件不存在,就创建一个空的文件
        LoadXML(fn, "appSettings")
        If File.Exists(fn) = False Then
            CreatBlankXML(fn)
        End If
        Dim msg As String = Me.LoadXML(fn, "appSettings")
        If msg <> "Success" Then
            My.MyDB.MsgBoxErr(msg)
            CreatBlankXML(fn)
            LoadXML(fn, "appSettings")
        End If
    End Sub
    ''' <summary>
    ''' If the file is missing or fails to load, it is overwritten with a blank unencrypted
    ''' configuration and loaded again, so an unreadable file is replaced rather than kept.
    ''' </summary>
    Public Sub New(ByVal fn As String, ByVal GroupName As String)
        '这个重载用于存放参数,如果文件不存在,就创建一个空的文件
        If File.Exists(fn) = False Then
            CreatBlankXML(fn)
        End If
        Dim msg As String = Me.LoadXML(fn, GroupName)
        If msg <> "Success" Then
            My.MyDB.MsgBoxErr(msg)
            CreatBlankXML(fn)
            LoadXML(fn, GroupName)
        End If
    End Sub
    ''' <summary>
    ''' Returns "Success" or the exception message instead of throwing; callers compare the result
    ''' with that literal string.
    ''' </summary>
    Private Function LoadXML(ByVal fn As String, ByVal GroupName As String) As String
        Try
            CurGroupName = GroupName
            Me.xmlFileName = fn
            Dim xmlstr As String = ""
            '获得密钥用于加解密
            Dim cspParams As New System.Security.Cryptography.CspParameters()
            cspParams.Flags = System.Security.Cryptography.CspProviderFlags.UseMachineKeyStore
            Me.rsa = New RSACryptoServiceProvider(1024, cspParams)
            Me.rsa.FromXmlString(My.Resources.xmlkey)
            If fn <> "" Then
                xmlstr = File.ReadAllText(fn, Encoding.UTF8)
            Else
                ' Fewer than 30 bytes, including the empty array set by the constructor, counts as
                ' no data and is replaced by an empty appSettings template.
                If Me.xmldocbyte.Length < 30 Then
                    Dim fsb As New StringBuilder
                    fsb.AppendLine("<configuration>")
                    fsb.AppendLine("    <appSettings>")
                    fsb.AppendLine("    </appSettings>")
                    fsb.AppendLine("</configuration>")
                    xmlstr = fsb.ToString
                Else
                    xmlstr = Encoding.UTF8.GetString(xmldocbyte)
                End If
            End If
            ' Cuts off anything after the closing EncryptedData tag, which is 16 characters long;
            ' e.g. with the tag at index 500 in 530 characters of text, only the first 516 are
            ' kept. Text without the tag, such as a blank file, is loaded as it is.
            Dim encryptedIndex As Integer = xmlstr.IndexOf("</EncryptedData>")
            If encryptedIndex > 0 And encryptedIndex + 16 < xmlstr.Length Then
                xmlstr = xmlstr.Substring(0, encryptedIndex + 16)
            End If
            ' Disables resolution of external resources while parsing.
            Me.xmldoc.XmlResolver = Nothing
            Me.xmldoc.LoadXml(xmlstr)
            ' The key name must match the one used in Save, because the encrypted session key
            ' inside EncryptedData is looked up by that name; a plain document with no
            ' EncryptedData element is left unchanged.
            Dim exml As New EncryptedXml(Me.xmldoc)
            exml.AddKeyNameMapping("renvorix", Me.rsa)
            exml.DecryptDocument()
            '解密后节点转换到DataTable
            Me.RootElement = Me.xmldoc.DocumentElement
            Me.ParameterDT = New DataTable
            Me.ParameterDT.TableName = "configuration"
            Me.ParameterDT.Columns.Add("name", System.Type.GetType("System.String"))
            Me.ParameterDT.Columns.Add("Group", System.Type.GetType("System.String"))
            Me.ParameterDT.Columns.Add("key", System.Type.GetType("System.String"))
            Me.ParameterDT.Columns.Add("value", System.Type.GetType("System.String"))
            Dim r As System.Data.DataRow
            ' Only two levels are read: each child of the root is a group and each of its children
            ' is one setting. Deeper nodes are ignored, and a non-element child such as an XML
            ' comment makes the load fail with that exception's message.
            For x As Integer = 0 To Me.RootElement.ChildNodes.Count - 1
                Dim sn As XmlElement = Me.RootElement.ChildNodes(x)
                For i As Integer = 0 To sn.ChildNodes.Count - 1
                    r = Me.ParameterDT.NewRow
                    r("name") = sn.ChildNodes(i).Name
                    r("Group") = sn.Name
                    Dim a1 As XmlAttribute = sn.ChildNodes(i).Attributes("key")
                    Dim a2 As XmlAttribute = sn.ChildNodes(i).Attributes("value")
                    ' A missing key or value attribute becomes an empty string, so such rows still
                    ' load but can only be found by an empty key.
                    If a1 Is Nothing Then
                        r("key") = ""
                    Else
                        r("key") = sn.ChildNodes(i).Attributes("key").Value
                    End If
                    If a2 Is Nothing Then
                        r("value") = ""
                    Else
                        r("value") = sn.ChildNodes(i).Attributes("value").Value
                    End If
                    Me.ParameterDT.Rows.Add(r)
                Next
            Next
            Return "Success"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Writes an unencrypted template with one empty appSettings group and creates the folder
    ''' first; errors are shown in a message box, not thrown, so the following LoadXML reports any
    ''' remaining problem.
    ''' </summary>
    Private Sub CreatBlankXML(ByVal fn As String)
        Try
            If System.IO.Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(fn))) = False Then
                System.IO.Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(fn)))
            End If
            Dim fsb As New StringBuilder
            fsb.AppendLine("<?xml version=""1.0"" encoding=""utf-8""?>")
            fsb.AppendLine("<configuration>")
            fsb.AppendLine("    <appSettings>")
            fsb.AppendLine("    </appSettings>")
            fsb.AppendLine("</configuration>")
            IO.File.WriteAllText(fn, fsb.ToString, Encoding.UTF8)
        Catch ex As Exception
            My.MyDB.MsgBoxErr(ex.Message)
        End Try
    End Sub
        ''' <summary>
        ''' Detached copy of one row's key and value; changing it has no effect until it is assigned
        ''' back through the integer indexer.
        ''' </summary>
        Public Class NodeItems
            Private t_key As String = ""
            Private t_value As String = ""
            Public Property key() As String
                Get
                    Return t_key
                End Get
                Set(ByVal newValue As String)
                    t_key = newValue
                End Set
            End Property
            Public Property value() As String
                Get
                    Return t_value
                End Get
                Set(ByVal newValue As String)
                    t_value = newValue
                End Set
            End Property
        End Class
#End Region
#Region "根据值取参数"
    ''' <summary>
    ''' Reads and writes the current group by key; setting a key that does not exist adds a row (see
    ''' SetValue).
    ''' </summary>
    Default Public Property Item(ByVal key As String) As String
        Get
            Return GetValue(CurGroupName, key)
        End Get
        Set(ByVal value As String)
            SetValue(CurGroupName, key, value)
        End Set
    End Property
#End Region
#Region "根据index取参数"
    Default Public Property Item(ByVal index As Integer) As NodeItems
        Get
            Dim nodeItem As New NodeItems
            Dim DV As New DataView
            DV.Table = ParameterDT
            ' Rows keep table order, so an index counts only the current group's rows, in the
            ' order they were loaded or added.
            DV.RowFilter = "Group='" & CurGroupName & "'"
            ' An index out of range gives an empty pair instead of an exception.
            If index < 0 Or index > DV.Count - 1 Then
                nodeItem.key = ""
                nodeItem.value = ""
            Else
                nodeItem.key = DV(index)("key")
                nodeItem.value = DV(index)("value")
            End If
            Return nodeItem
        End Get
        Set(ByVal value As NodeItems)
            Dim DV As New DataView
            DV.Table = ParameterDT
            DV.RowFilter = "Group='" & CurGroupName & "'"
            ' Assignments to an index out of range are ignored.
            If index >= 0 And index < DV.Count Then
                DV(index)("key") = value.key
                DV(index)("value") = value.value
            End If
        End Set
    End Property
#End Region
#Region "Remove方法"
    ''' <summary>
    ''' Deleted rows drop out of every later DataView, so Save leaves them out when it writes the
    ''' table back.
    ''' </summary>
    Public Sub Remove(ByVal key As String)
        Dim DV As New DataView
        DV.Table = ParameterDT
        DV.RowFilter = "Group='" & CurGroupName & "' and key='" & key & "'"
        If DV.Count > 0 Then
            DV(0).Delete()
        End If
        ' Empties the XML root so the next Save does not keep the removed entry's old element.
        RootElement.RemoveAll()
    End Sub
    Public Sub Remove(ByVal GroupName As String, ByVal key As String)
        Dim DV As New DataView
        DV.Table = ParameterDT
        DV.RowFilter = "Group='" & GroupName & "' and key='" & key & "'"
        If DV.Count > 0 Then
            DV(0).Delete()
        End If
        RootElement.RemoveAll()
    End Sub
#End Region
#Region "清除方法"
    Public Sub Clear()
        Dim DV As New DataView
        DV.Table = ParameterDT
        DV.RowFilter = "Group='" & CurGroupName & "'"
        ' Deleting row 0 shrinks the view, so the loop repeats until no row of the group is left.
        Do While (DV.Count > 0)
            DV(0).Delete()
        Loop
        RootElement.RemoveAll()
    End Sub
    Public Sub Clear(ByVal GroupName As String)
        Dim DV As New DataView
        DV.Table = ParameterDT
        DV.RowFilter = "Group='" & GroupName & "'"
        Do While (DV.Count > 0)
            DV(0).Delete()
        Loop
        RootElement.RemoveAll()
    End Sub
    '清除全部分组
    Public Sub ClearAll()
        Dim DV As New DataView
        DV.Table = ParameterDT
        ' There is no filter here, so every group is emptied.
        Do While (DV.Count > 0)
            DV(0).Delete()
        Loop
        RootElement.RemoveAll()
    End Sub
#End Region
#Region "刷新方法"
    ''' <summary>
    ''' Reloads from the file or byte array and drops table changes that were not saved; the status
    ''' string it returns is ignored.
    ''' </summary>
    Public Sub Refresh()
        LoadXML(xmlFileName, CurGroupName)
    End Sub
#End Region
#Region "取数量"
    Public ReadOnly Property Count() As Integer
        Get
            Dim DV As New DataView
            DV.Table = ParameterDT
            DV.RowFilter = "Group='" & CurGroupName & "'"
            Return DV.Count
        End Get
    End Property
#End Region
#Region "GetValue方法的重载"
    ''' <summary>
    ''' Positional lookup within the current group, returning "" when the index is outside 0 to
    ''' Count - 1.
    ''' </summary>
    Public Function GetValue(ByVal index As Integer) As String
        Dim DV As New DataView
        DV.Table = ParameterDT
        DV.RowFilter = "Group='" & CurGroupName & "'"
        If index < 0 Or index > DV.Count - 1 Then
            Return ""
        Else
            Return DV(index)("value")
        End If
    End Function
    Public Function GetValue(ByVal GroupName As String, ByVal key As String) As String
        Return GetValue(GroupName, key, PublicMethod.DataTypes.String, "")
    End Function
    '取当前分组的值
    Public Function GetValue(ByVal key As String, ByVal dt As PublicMethod.DataTypes) As Object
        Return GetValue(CurGroupName, key, dt)
    End Function
    Public Function GetValue(ByVal key As String, ByVal dt As PublicMethod.DataTypes, ByVal dv As Object) As Object
        Return GetValue(CurGroupName, key, dt, dv)
    End Function
    ''' <summary>
    ''' Chooses a fallback by type: "" for String, False for Boolean, 0 for Numeric, the current
    ''' time for DateTime and Nothing otherwise.
    ''' </summary>
    Public Function GetValue(ByVal GroupName As String, ByVal key As String, ByVal dt As PublicMethod.DataTypes) As Object
        Select Case dt
            Case PublicMethod.DataTypes.String
                Return GetValue(GroupName, key, dt, "")
            Case PublicMethod.DataTypes.Boolean
                Return GetValue(GroupName, key, dt, False)
            Case PublicMethod.DataTypes.Numeric
                Return GetValue(GroupName, key, dt, 0)
            Case PublicMethod.DataTypes.DateTime
                Return GetValue(GroupName, key, dt, Now)
            Case Else
                Return GetValue(GroupName, key, dt, Nothing)
        End Select
    End Function
    ''' <summary>
    ''' Takes the first row with a matching group and key; when there is none, an empty string is
    ''' passed to TryCast together with the fallback dv.
    ''' </summary>
    Public Function GetValue(ByVal GroupName As String, ByVal key As String, ByVal dt As PublicMethod.DataTypes, ByVal dv As Object) As Object
        Dim P As New PublicMethod
        Dim view As New DataView
        view.Table = ParameterDT
        view.RowFilter = "Group='" & GroupName & "' and key='" & key & "'"
        If view.Count > 0 Then
            Return P.TryCast(view(0)("value"), dt, dv)
        Else
            Return P.TryCast("", dt, dv)
        End If
    End Function
#End Region
#Region "SetValue方法"
    ''' <summary>
    ''' Only changes the table, and nothing reaches storage until Save; does nothing while
    ''' ParameterDT is Nothing.
    ''' </summary>
    Public Sub SetValue(ByVal GroupName As String, ByVal key As String, ByVal v As String)
        If ParameterDT Is Nothing Then
        Else
            Dim DV As New DataView
            DV.Table = ParameterDT
            DV.RowFilter = "Group='" & GroupName & "' and key='" & key & "'"
            If DV.Count > 0 Then
                DV(0)("value") = v
            Else
                ' New element names must differ within a group, because AddNodeValue reuses an
                ' existing element with the same name; e.g. if GetTimeID returns 5000, the next
                ' new keys get item5000 and then item5001.
                If LastNodeID = 0 Then
                    LastNodeID = My.MyDB.GetTimeID()
                Else
                    LastNodeID = LastNodeID + 1
                End If
                Dim r As DataRow = ParameterDT.NewRow
                r("name") = "item" & LastNodeID
                r("Group") = GroupName
                r("key") = key
                r("value") = v
                ParameterDT.Rows.Add(r)
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Writes one row into the decrypted XML: it takes the first element named after the group
    ''' anywhere in the document, or appends one to the root, then finds or creates the named child
    ''' and sets its key and value attributes.
    ''' </summary>
    Private Sub AddNodeValue(ByVal nodeName As String, ByVal GroupName As String, ByVal key As String, ByVal v As String)
        Dim parent As XmlElement
        Dim xnl As XmlNodeList = xmldoc.GetElementsByTagName(GroupName)
        If xnl.Count = 0 Then
            parent = xmldoc.CreateElement(GroupName)
            RootElement.AppendChild(parent)
        Else
            parent = xnl.Item(0)
        End If
        Dim xone As XmlElement = Nothing
        Dim xlt As XmlNodeList = parent.GetElementsByTagName(nodeName)
        If xlt.Count = 0 Then
            xone = xmldoc.CreateElement(nodeName)
            parent.AppendChild(xone)
        Else
            xone = xlt(0)
        End If
        xone.SetAttribute("key", key)
        xone.SetAttribute("value", v)
    End Sub
    Public Function Save() As String
        Return Save(xmlFileName)
    End Function
    ''' <summary>
    ''' The order matters: rows are written into the XML, the root is encrypted and replaced, the
    ''' document is stored, and LoadXML then decrypts it again and rebuilds the table so the object
    ''' stays usable after saving.
    ''' </summary>
    Public Function Save(ByVal fn As String) As String
        Try
            LastNodeID = 0
            Dim DV As New DataView
            DV.Table = ParameterDT
            For i As Integer = 0 To DV.Count - 1
                Me.AddNodeValue(DV(i)("name"), DV(i)("Group"), DV(i)("key"), DV(i)("value"))
            Next
            ' Encrypt wraps a generated session key with the RSA key under the mapped name;
            ' ReplaceElement with False swaps the whole root element for the EncryptedData
            ' element.
            Dim exml As New EncryptedXml
            exml.AddKeyNameMapping("renvorix", Me.rsa)
            Dim ed As EncryptedData = exml.Encrypt(Me.RootElement, "renvorix")
            EncryptedXml.ReplaceElement(Me.RootElement, ed, False)

            ' An empty name stores the encrypted document in xmldocbyte instead of in a file.
            If fn <> "" Then
                Me.xmldoc.Save(fn)
            Else
                Dim s As New MemoryStream
                Me.xmldoc.Save(s)
                Me.xmldocbyte = s.ToArray
            End If
            ' Also makes fn the target of later Save() and Refresh() calls, because LoadXML stores
            ' it; the result of this reload is not checked.
            LoadXML(fn, CurGroupName)
            Return "Success"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
End Class
