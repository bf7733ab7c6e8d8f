Namespace Sta
    
''' <summary>
''' Wraps Sta_WuLiuDetailByWorker, which takes a date range and a filter but no paging values.
''' </summary>
Public Class WuLiuDetailByWorker
    
    
    ''' <summary>
    ''' BeginDate and EndDate are sent as quoted text, in that order, so their format must be one
    ''' the procedure accepts.
    ''' </summary>
    Shared Function Exec(ByVal BeginDate As String, ByVal EndDate As String, ByVal WhereString As String)  As ReturnResult
        ' Quote doubling keeps each value in its own literal; a Nothing argument throws at
        ' GetType.
        If BeginDate.GetType.Name = "String" Then BeginDate = Replace(BeginDate, "'","''")
        If EndDate.GetType.Name = "String" Then EndDate = Replace(EndDate, "'","''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'","''")
        Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_WuLiuDetailByWorker '" & BeginDate & "','" & EndDate & "','" & WhereString & "'")
    End Function
    
    
    ''' <summary>
    ''' Returns the same call text as Exec without running it.
    ''' </summary>
    Shared Function GetExecString(ByVal BeginDate As String, ByVal EndDate As String, ByVal WhereString As String) As String
        If BeginDate.GetType.Name = "String" Then BeginDate = Replace(BeginDate, "'","''")
        If EndDate.GetType.Name = "String" Then EndDate = Replace(EndDate, "'","''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'","''")
        GetExecString = "Sta_WuLiuDetailByWorker '" & BeginDate & "','" & EndDate & "','" & WhereString & "'"
    End Function

    Public Shared Overloads Function ToString() As String
        Return "Sta_WuLiuDetailByWorker"
    End Function
End Class
End Namespace
