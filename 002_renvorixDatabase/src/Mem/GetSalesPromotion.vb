Namespace Mem
''' <summary>
''' Builds the Mem_GetSalesPromotion call from a single member group path, escaped by doubling
''' quotes and sent as one quoted literal.
''' </summary>
Public Class GetSalesPromotion

    '所有参数可以直接输入 ($signed$)
    Public Shared Function Exec(ByVal MemberGroupPath As String) As ReturnResult
        If MemberGroupPath.GetType.Name = "String" Then MemberGroupPath = Replace(MemberGroupPath, "'", "''")
        ' For example, path A'B is sent as Mem_GetSalesPromotion 'A''B'; GetExecString returns
        ' that same text without running it.
        Return My.MyDB.GetDataOption.ExecuteSQL("Mem_GetSalesPromotion '" & MemberGroupPath & "'")
    End Function

    '所有参数可以直接输入 ($signed$)
    Public Shared Function GetExecString(ByVal MemberGroupPath As String) As String
        If MemberGroupPath.GetType.Name = "String" Then MemberGroupPath = Replace(MemberGroupPath, "'", "''")
        Return "Mem_GetSalesPromotion '" & MemberGroupPath & "'"
    End Function

    Public Shared Shadows Function ToString() As String
        Return "Mem_GetSalesPromotion"
    End Function

End Class
End Namespace
