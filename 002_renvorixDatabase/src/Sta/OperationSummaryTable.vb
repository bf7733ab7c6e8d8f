Imports System.Data.sqlclient
Namespace Sta
    Public Class OperationSummaryTable
        ''' <summary>
        ''' The two text bounds are quoted and SubCompanyID is appended bare as the last argument.
        ''' </summary>
        Public Shared Function Exec(ByVal BeginDate As String, ByVal EndDate As String, ByVal SubCompanyID As Long) As ReturnResult
            ' Quotes are doubled so each value stays inside its literal. A Nothing bound throws
            ' NullReferenceException.
            If BeginDate.GetType.Name = "String" Then BeginDate = Replace(BeginDate, "'", "''")
            If EndDate.GetType.Name = "String" Then EndDate = Replace(EndDate, "'", "''")
            ' For example, BeginDate a'b, EndDate c and SubCompanyID 7 give
            ' Sta_OperationSummaryTable 'a''b','c',7. The trailing empty string adds nothing.
            Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_OperationSummaryTable '" & BeginDate & "','" & EndDate & "'," & SubCompanyID & "")
        End Function
        ''' <summary>
        ''' Returns the same text as Exec without running it.
        ''' </summary>
        Public Shared Function GetExecString(ByVal BeginDate As String, ByVal EndDate As String, ByVal SubCompanyID As Long) As String
            If BeginDate.GetType.Name = "String" Then BeginDate = Replace(BeginDate, "'", "''")
            If EndDate.GetType.Name = "String" Then EndDate = Replace(EndDate, "'", "''")
            GetExecString = "Sta_OperationSummaryTable '" & BeginDate & "','" & EndDate & "'," & SubCompanyID & ""
        End Function
        Overloads Shared Function ToString() As String
            ToString = "Sta_OperationSummaryTable"
        End Function
    End Class
End Namespace
