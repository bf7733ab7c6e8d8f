Namespace Mem
''' <summary>
''' Forms the command Mem_Info_DeleteCheck with the record number appended unquoted, running it via
''' ExecuteSQL in Exec or returning it in GetExecString.
''' </summary>
Public Class Info_DeleteCheck

    '所有参数可以直接输入 ($signed$)
    Public Shared Function Exec(ByVal RecordID As Long) As ReturnResult
        ' Record 9 yields Mem_Info_DeleteCheck 9; the trailing empty string adds nothing.
        Return My.MyDB.GetDataOption.ExecuteSQL("Mem_Info_DeleteCheck " & RecordID & "")
    End Function

    '所有参数可以直接输入 ($signed$)
    Public Shared Function GetExecString(ByVal RecordID As Long) As String
        Return "Mem_Info_DeleteCheck " & RecordID & ""
    End Function

    Public Shared Shadows Function ToString() As String
        Return "Mem_Info_DeleteCheck"
    End Function

End Class
End Namespace
