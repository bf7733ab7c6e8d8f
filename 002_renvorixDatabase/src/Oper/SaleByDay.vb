Namespace Oper
Public Class SaleByDay
    ''' <summary>
    ''' Year and Month are written as plain integers, and WhereString is passed as one quoted
    ''' literal with its quotes doubled. A Nothing WhereString becomes ''.
    ''' </summary>
    Public Shared Function Exec(ByVal Year As Integer, ByVal Month As Integer, ByVal WhereString As String) As ReturnResult
        If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
        Return My.MyDB.GetDataOption().ExecuteSQL("Oper_SaleByDay " & Year & "," & Month & ",'" & WhereString & "'")
    End Function
    ''' <summary>
    ''' Builds the same command text without running it.
    ''' </summary>
    Public Shared Function GetExecString(ByVal Year As Integer, ByVal Month As Integer, ByVal WhereString As String) As String
        If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
        Return "Oper_SaleByDay " & Year & "," & Month & ",'" & WhereString & "'"
    End Function
    ''' <summary>
    ''' Bare procedure name.
    ''' </summary>
    Public Shared Function ToString() As String
        Return "Oper_SaleByDay"
    End Function

End Class
End Namespace
