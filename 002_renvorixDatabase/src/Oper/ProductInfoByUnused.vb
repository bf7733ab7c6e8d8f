Namespace Oper
Public Class ProductInfoByUnused
    ''' <summary>
    ''' Runs Oper_ProductInfoByUnused with no arguments. The command text has a trailing space that
    ''' the name from ToString lacks.
    ''' </summary>
    Public Shared Function Exec() As ReturnResult
        Return My.MyDB.GetDataOption().ExecuteSQL("Oper_ProductInfoByUnused ")
    End Function
    ''' <summary>
    ''' Returns that command text without executing it.
    ''' </summary>
    Public Shared Function GetExecString() As String
        Return "Oper_ProductInfoByUnused "
    End Function
    Public Shared Function ToString() As String
        Return "Oper_ProductInfoByUnused"
    End Function

End Class
End Namespace
