Namespace Oper
Public Class SaleByMonth
    ''' <summary>
    ''' Both dates arrive as strings and are passed on quoted as given. No date parsing or
    ''' formatting happens here, so their text reaches the procedure unchanged apart from quote
    ''' doubling. WhereString follows as the third quoted argument.
    ''' </summary>
    Public Shared Function Exec(ByVal BeginDate As String, ByVal EndDate As String, ByVal WhereString As String) As ReturnResult
        ' Quote doubling turns a'b into a''b; a Nothing value is left as Nothing and concatenates
        ' as ''.
        If TypeOf BeginDate Is String Then BeginDate = Replace(BeginDate, "'", "''")
        If TypeOf EndDate Is String Then EndDate = Replace(EndDate, "'", "''")
        If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
        Return My.MyDB.GetDataOption().ExecuteSQL("Oper_SaleByMonth '" & BeginDate & "','" & EndDate & "','" & WhereString & "'")
    End Function
    ''' <summary>
    ''' Returns the text Exec would run, with the same doubling, without executing it.
    ''' </summary>
    Public Shared Function GetExecString(ByVal BeginDate As String, ByVal EndDate As String, ByVal WhereString As String) As String
        If TypeOf BeginDate Is String Then BeginDate = Replace(BeginDate, "'", "''")
        If TypeOf EndDate Is String Then EndDate = Replace(EndDate, "'", "''")
        If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
        Return "Oper_SaleByMonth '" & BeginDate & "','" & EndDate & "','" & WhereString & "'"
    End Function
    ''' <summary>
    ''' Bare procedure name.
    ''' </summary>
    Public Shared Function ToString() As String
        Return "Oper_SaleByMonth"
    End Function

End Class
End Namespace
