Imports renvorix

''' <summary>L1 AppConfig, L2 RSAXML, L3 XMLOption.</summary>
Public Class SettingsTests
    <Fact>
    Public Sub AppConfigSavesGroupsAndReloadsThem()
        Dim fn As String = IO.Path.Combine(ScratchFolder(), "Config", "app.xmcfg")
        Dim apc As New AppConfig(fn)
        apc("Server") = "db1"
        apc("Port") = "1433"
        ' SetValue with a group name stores the value in a separate section. After reload, Count
        ' is 2 because only the top-level Server and Port are counted.
        apc.SetValue("connectionStrings", "UserName", "sa")
        Assert.Equal("Success", apc.Save())

        Dim back As New AppConfig(fn)
        Assert.Equal("db1", back("Server"))
        Assert.Equal(1433, back.GetValue("Port", PublicMethod.DataTypes.Integer))
        Assert.Equal("sa", back.GetValue("connectionStrings", "UserName"))
        Assert.Equal(2, back.Count)
        ' Index access follows insertion order: index 0 is Server, and index 1 holds Port's stored
        ' text "1433".
        Assert.Equal("Server", back(0).key)
        Assert.Equal("1433", back.GetValue(1))
        ' The file is gzip, not plain XML.
        Assert.Equal(&H1F, IO.File.ReadAllBytes(fn)(0))
    End Sub

    <Fact>
    Public Sub AppConfigTypedValuesFallBackToDefaults()
        Dim apc As New AppConfig(IO.Path.Combine(ScratchFolder(), "t.xmcfg"))
        apc("Flag") = "True"
        apc("When") = "2020-05-06 07:08:00"
        apc("Bad") = "abc"
        ' GetValue converts the stored text to the asked type. Unconvertible "abc" yields the
        ' fallback 7, and missing keys yield 0, "" and False.
        Assert.Equal(True, apc.GetValue("Flag", PublicMethod.DataTypes.Boolean))
        Assert.Equal(New Date(2020, 5, 6, 7, 8, 0), apc.GetValue("When", PublicMethod.DataTypes.DateTime))
        Assert.Equal(7, apc.GetValue("Bad", PublicMethod.DataTypes.Integer, 7))
        Assert.Equal(0, apc.GetValue("Missing", PublicMethod.DataTypes.Integer))
        Assert.Equal("", apc.GetValue("Missing", PublicMethod.DataTypes.String))
        Assert.Equal(False, apc.GetValue("Missing", PublicMethod.DataTypes.Boolean))
    End Sub

    <Fact>
    Public Sub AppConfigRemoveClearAndRefresh()
        Dim fn As String = IO.Path.Combine(ScratchFolder(), "r.xmcfg")
        Dim apc As New AppConfig(fn)
        apc("a") = "1"
        apc("b") = "2"
        apc.SetValue("mailSettings", "c", "3")
        apc.Save()
        ' Remove, the index setter and Clear act only on top-level entries in memory. Clear keeps
        ' group value c, ClearAll empties the groups too, and Refresh rereads the file saved
        ' earlier, bringing back a and b.
        apc.Remove("a")
        Assert.Equal(1, apc.Count)
        ' Assigning by index replaces the whole entry, key included, so b becomes b2.
        apc(0) = New AppConfig.NodeItems With {.key = "b2", .value = "22"}
        Assert.Equal("22", apc("b2"))
        apc.Clear()
        Assert.Equal(0, apc.Count)
        Assert.Equal("3", apc.GetValue("mailSettings", "c"))
        apc.ClearAll()
        Assert.Equal("", apc.GetValue("mailSettings", "c"))
        apc.Refresh()
        Assert.Equal("1", apc("a"))
        Assert.Equal(2, apc.Count)
    End Sub

    <Fact>
    Public Sub AppConfigSaveUnderAnotherNameWritesThatFile()
        Dim d As String = ScratchFolder()
        Dim apc As New AppConfig(IO.Path.Combine(d, "one.xmcfg"))
        apc("k") = "v"
        ' Saving under another path writes only that file. one.xmcfg was never saved, so it does
        ' not exist.
        Assert.Equal("Success", apc.Save(IO.Path.Combine(d, "two.xmcfg")))
        Dim two As New AppConfig(IO.Path.Combine(d, "two.xmcfg"))
        Assert.Equal("v", two("k"))
        Assert.False(IO.File.Exists(IO.Path.Combine(d, "one.xmcfg")))

        ' A bare file name lives in the current folder.
        Dim before As String = Environment.CurrentDirectory
        ' A bare name resolves against the current directory, which is switched to the scratch
        ' folder and restored in Finally. Answer gets no handlers, and its result must be empty,
        ' meaning neither save showed a box.
        Environment.CurrentDirectory = d
        Try
            Assert.Empty(Answer(Sub()
                                    Dim bare As New AppConfig("bare.xmcfg")
                                    bare("k") = "b"
                                    Assert.Equal("Success", bare.Save())
                                    Dim bareXml As New RSAXML("bare.xml")
                                    Assert.Equal("Success", bareXml.Save())
                                End Sub))
            Assert.Equal("b", New AppConfig(IO.Path.Combine(d, "bare.xmcfg")).Item("k"))
            Assert.True(IO.File.Exists(IO.Path.Combine(d, "bare.xml")))
        Finally
            Environment.CurrentDirectory = before
        End Try
    End Sub

    <Fact>
    Public Sub RsaXmlSavesEncryptedAndAppConfigTakesItOver()
        Dim d As String = ScratchFolder()
        Dim xml As String = IO.Path.Combine(d, "old.xml")
        Dim old As New RSAXML(xml)
        old("Server") = "legacy-db"
        old.SetValue("connectionStrings", "UserName", "sa")
        Assert.Equal("Success", old.Save())
        ' The saved file must hold EncryptedData and not the plain value.
        Dim text As String = IO.File.ReadAllText(xml)
        Assert.Contains("EncryptedData", text)
        Assert.DoesNotContain("legacy-db", text)

        Dim back As New RSAXML(xml)
        Assert.Equal("legacy-db", back("Server"))
        Assert.Equal("sa", back.GetValue("connectionStrings", "UserName"))

        ' No old.xmcfg exists yet, but AppConfig reads the values from old.xml beside it, so
        ' settings from an RSAXML file carry over.
        Dim apc As New AppConfig(IO.Path.Combine(d, "old.xmcfg"))
        Assert.Equal("legacy-db", apc("Server"))
        Assert.Equal("sa", apc.GetValue("connectionStrings", "UserName"))
    End Sub

    <Fact>
    Public Sub RsaXmlRoundTripsAByteBuffer()
        ' Built on an empty byte array, the object works in memory. Save("") puts the encrypted
        ' document into xmldocbyte, and a new RSAXML built from those bytes reads it back.
        Dim buf As New RSAXML(New Byte() {})
        buf("Key") = "secret"
        Assert.Equal("Success", buf.Save(""))
        Assert.DoesNotContain("secret", Text.Encoding.UTF8.GetString(buf.xmldocbyte))
        Dim back As New RSAXML(buf.xmldocbyte)
        Assert.Equal("secret", back("Key"))
    End Sub

    <Fact>
    Public Sub XmlOptionRoundTripsADataSet()
        Dim ds As New DataSet("Data")
        Dim t As DataTable = ds.Tables.Add("Goods")
        t.Columns.Add("id", GetType(Long))
        t.Columns.Add("Price", GetType(Decimal))
        t.Rows.Add(1L, 9.5D)
        Dim x As New XMLOption With {.DataSource = ds, .FileName = IO.Path.Combine(ScratchFolder(), "sub", "d.xml")}
        ' The file goes into a "sub" folder under the scratch folder.
        Assert.Equal("Success", x.SaveDataToResouresFile())

        Dim back As New DataSet
        Dim y As New XMLOption With {.DataSource = back, .FileName = x.FileName}
        Assert.Equal("Success", y.LoadXMLConfig())
        ' An empty DataSet reloads Price as Decimal, so the column types are stored with the data.
        Assert.Equal(GetType(Decimal), back.Tables("Goods").Columns("Price").DataType)
        Assert.Equal(9.5D, back.Tables("Goods").Rows(0)("Price"))
        y.FileName = x.FileName & ".missing"
        ' Loading a missing file returns an error text instead of "Success" rather than throwing.
        Assert.NotEqual("Success", y.LoadXMLConfig())
    End Sub
End Class
