Namespace My
    ''' <summary>
    ''' 应用程序的数据库对象、时间标识与消息框
    ''' </summary>
    Public Module MyDB
        ''' <summary>
        ''' 应用程序的数据库对象，由使用本库的程序设置
        ''' </summary>
        Public MainDataoption As DataOption.SuperOption

        ''' <summary>
        ''' 按 MainDataoption 的设置新建一个数据库对象，供单个调用者使用
        ''' </summary>
        Public Function GetDataOption() As DataOption.SuperOption
            ' Holds the application-wide database object, which the host program must assign
            ' before use. It also supplies copies of that object, 17-digit time IDs and message
            ' boxes shown through FrmMsgBox. GetDataOption fails with a NullReferenceException if
            ' MainDataoption was never assigned.
            Return MainDataoption.ToDataOption()
        End Function

        ''' <summary>
        ''' 以当前时间 yyyyMMddHHmmssfff 组成的17位标识
        ''' </summary>
        Public Function GetTimeID() As Long
            ' At 15:04:05.678 the value ends in 150405678, after the eight date digits, giving 17
            ' digits in all, which fits a Long. Two calls in the same millisecond return the same
            ' ID.
            Return CLng(Format(Now, "yyyyMMddHHmmssfff"))
        End Function

        Public Function MsgBox(ByVal text As String) As DialogResult
            Return ShowMsgBox(text, MsgBoxStyle.Information)
        End Function

        Public Function MsgBoxErr(ByVal text As String) As DialogResult
            Return ShowMsgBox(text, MsgBoxStyle.Critical)
        End Function

        Public Function MsgBoxSaveSuccess() As DialogResult
            Return ShowMsgBox("保存成功！", MsgBoxStyle.Information)
        End Function

        Private Function ShowMsgBox(ByVal text As String, ByVal Buttons As MsgBoxStyle) As DialogResult
            Dim frm As New FrmMsgBox
            frm.MsgText = text
            frm.Buttons = Buttons
            ' ShowDialog blocks until the form closes and returns whatever DialogResult the form
            ' sets.
            Return frm.ShowDialog()
        End Function
    End Module
End Namespace
