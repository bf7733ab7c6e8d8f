Namespace Address
''' <summary>
''' Builds, and through Exec also runs, a call to the Address_BookList procedure with two quoted
''' text arguments; GetExecString returns the same text that Exec passes to ExecuteSQL.
''' </summary>
Public Class BookList

    '所有参数可以直接输入 ($signed$)
    Public Shared Function Exec(ByVal RootPath As String, ByVal RowFilter As String) As ReturnResult
        ' Doubling quotes keeps each value inside its literal, so RootPath O'Neil is sent as
        ' 'O''Neil'. A Nothing argument throws at GetType before any SQL is built.
        If RootPath.GetType.Name = "String" Then RootPath = Replace(RootPath, "'", "''")
        If RowFilter.GetType.Name = "String" Then RowFilter = Replace(RowFilter, "'", "''")
        Return My.MyDB.GetDataOption.ExecuteSQL("Address_BookList '" & RootPath & "','" & RowFilter & "'")
    End Function

    '所有参数可以直接输入 ($signed$)
    Public Shared Function GetExecString(ByVal RootPath As String, ByVal RowFilter As String) As String
        If RootPath.GetType.Name = "String" Then RootPath = Replace(RootPath, "'", "''")
        If RowFilter.GetType.Name = "String" Then RowFilter = Replace(RowFilter, "'", "''")
        Return "Address_BookList '" & RootPath & "','" & RowFilter & "'"
    End Function

    Public Shared Shadows Function ToString() As String
        Return "Address_BookList"
    End Function

End Class
End Namespace
