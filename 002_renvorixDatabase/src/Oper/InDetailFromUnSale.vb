Namespace Oper
Public Class InDetailFromUnSale
    ''' <summary>
    ''' Runs Oper_InDetailFromUnSale with five quoted string arguments: begin date, end date, key
    ''' name, page index and page size. It returns the ReturnResult that the data option's
    ''' ExecuteSQL gives back.
    ''' </summary>
    Public Shared Function Exec(ByVal BeginDate As String, ByVal EndDate As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As ReturnResult
        ' Each single quote is doubled so that it stays inside its quoted literal, so a'b becomes
        ' a''b. A Nothing argument fails the TypeOf test and is left as Nothing. It is then
        ' concatenated as an empty string, which gives ''.
        If TypeOf BeginDate Is String Then BeginDate = Replace(BeginDate, "'", "''")
        If TypeOf EndDate Is String Then EndDate = Replace(EndDate, "'", "''")
        If TypeOf KeyName Is String Then KeyName = Replace(KeyName, "'", "''")
        If TypeOf PageIndexStr Is String Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If TypeOf PageSizeStr Is String Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        Return My.MyDB.GetDataOption().ExecuteSQL("Oper_InDetailFromUnSale '" & BeginDate & "','" & EndDate & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function
    ''' <summary>
    ''' Builds exactly the text that Exec runs, with the same quote doubling, but does not execute
    ''' it.
    ''' </summary>
    Public Shared Function GetExecString(ByVal BeginDate As String, ByVal EndDate As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
        If TypeOf BeginDate Is String Then BeginDate = Replace(BeginDate, "'", "''")
        If TypeOf EndDate Is String Then EndDate = Replace(EndDate, "'", "''")
        If TypeOf KeyName Is String Then KeyName = Replace(KeyName, "'", "''")
        If TypeOf PageIndexStr Is String Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If TypeOf PageSizeStr Is String Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        Return "Oper_InDetailFromUnSale '" & BeginDate & "','" & EndDate & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function
    ''' <summary>
    ''' Gives the bare procedure name, with no arguments and no trailing space.
    ''' </summary>
    Public Shared Function ToString() As String
        Return "Oper_InDetailFromUnSale"
    End Function

End Class
End Namespace
