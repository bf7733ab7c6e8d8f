Namespace DataOption
''' <summary>
''' 按行拼接的脚本文本，ToString 以换行连接各行
''' </summary>
Public Class StringBuilder
    ''' <summary>
    ''' Collects script text one line at a time and joins the lines with CR LF, with no line break
    ''' after the last one.
    ''' </summary>
    Private Lines As New List(Of String)
    Public Sub AddLine(ByVal obj As Object)
        ' Concatenating with "" turns Nothing into an empty line instead of failing.
        Lines.Add(obj & "")
    End Sub
    Public ReadOnly Property Count() As Integer
        Get
            Return Lines.Count
        End Get
    End Property
    Public Overrides Function ToString() As String
        Return String.Join(vbCrLf, Lines)
    End Function
End Class
End Namespace
