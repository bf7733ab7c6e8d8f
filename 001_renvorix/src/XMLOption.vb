' Saves a late-bound data source to an XML file and loads it back, using the DataSource and
' FileName properties, which must both be set before either call. Saving creates a missing parent
' folder, overwrites the file, and writes schema with data, while loading reads the file into the
' same object. Both methods return "Success" or the caught exception's message instead of
' throwing.
Imports System.IO

Public Class XMLOption
    Private t_DataSource As Object = Nothing

    Private t_FileName As String = ""
    ''' <summary>
    ''' 获取或设置数据源
    ''' </summary>
    Public Property DataSource() As Object
        Get
            Return t_DataSource
        End Get
        Set(ByVal value As Object)
            t_DataSource = value
        End Set
    End Property

    ''' <summary>
    ''' 获取或设置文件名
    ''' </summary>
    Public Property FileName() As String
        Get
            Return t_FileName
        End Get
        Set(ByVal value As String)
            t_FileName = value
        End Set
    End Property

    Public Function SaveDataToResouresFile() As String
        Dim t_Ret As String
        Dim fs As FileStream = Nothing
        Try
            ' A bare file name has an empty directory part, so no folder is created and the file
            ' lands in the current directory.
            If Not String.IsNullOrEmpty(System.IO.Path.GetDirectoryName(Me.FileName)) AndAlso Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(Me.FileName)) Then
                System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(Me.FileName))
            End If
            fs = New FileStream(Me.FileName, FileMode.Create, FileAccess.ReadWrite, FileShare.Write)
            ' The call is late-bound, so any object lacking WriteXml fails here and its message is
            ' returned; WriteSchema keeps the layout for a later ReadXml.
            Me.DataSource.WriteXml(fs, XmlWriteMode.WriteSchema)
            fs.Close()
            t_Ret = "Success"
        Catch ex As Exception
            ' This releases the handle when writing fails after the file was opened, leaving a
            ' partial or empty file.
            If fs IsNot Nothing Then fs.Close()
            t_Ret = ex.Message
        End Try

        Return t_Ret
    End Function

    Public Function LoadXMLConfig() As String
        Dim t_ret As String
        Dim fs As FileStream = Nothing
        Try
            ' A missing file throws here, so ReadXml never runs and DataSource stays as it was.
            fs = New FileStream(Me.FileName, FileMode.Open, FileAccess.Read, FileShare.Write)
            Me.DataSource.ReadXml(fs)
            fs.Close()
            t_ret = "Success"
        Catch ex As Exception
            If fs IsNot Nothing Then fs.Close()
            t_ret = ex.Message
        End Try
        Return t_ret
    End Function

End Class
