Namespace Oper
Public Class ProductInfo_DeleteCheck
    ''' <summary>
    ''' RecordID is written unquoted, so 42 gives Oper_ProductInfo_DeleteCheck 42. There is no text
    ''' argument, so no quote doubling happens.
    ''' </summary>
    Public Shared Function Exec(ByVal RecordID As Long) As ReturnResult
        Return My.MyDB.GetDataOption().ExecuteSQL("Oper_ProductInfo_DeleteCheck " & RecordID & "")
    End Function
    ''' <summary>
    ''' Same text, not executed.
    ''' </summary>
    Public Shared Function GetExecString(ByVal RecordID As Long) As String
        Return "Oper_ProductInfo_DeleteCheck " & RecordID & ""
    End Function
    Public Shared Function ToString() As String
        Return "Oper_ProductInfo_DeleteCheck"
    End Function

End Class
End Namespace
