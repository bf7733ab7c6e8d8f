Imports System.Data.SqlClient
Imports renvorix.DataOption
Namespace Sta
Public Class SalesmanResult
    ''' <summary>
    ''' SubCompanyID comes first and unquoted. The two dates and the filter are sent as quoted text
    ''' exactly as given, because no date parsing or formatting happens here.
    ''' </summary>
    Public Shared Function Exec(ByVal SubCompanyID As Long, ByVal BeginDate As String, ByVal EndDate As String, ByVal WhereString As String) As ReturnResult

        ' Single quotes in each string argument are doubled. A Nothing date or filter throws at
        ' GetType.
        If BeginDate.GetType.Name = "String" Then
            BeginDate = Replace(BeginDate, "'", "''")
        End If

        If EndDate.GetType.Name = "String" Then
            EndDate = Replace(EndDate, "'", "''")
        End If

        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If

        Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_SalesmanResult " & SubCompanyID & ",'" & BeginDate & "','" & EndDate & "','" & WhereString & "'")
    End Function

    ''' <summary>
    ''' Builds the same text as Exec without running it. For example, SubCompanyID 2 with dates d1
    ''' and d2 and filter f gives Sta_SalesmanResult 2,'d1','d2','f'.
    ''' </summary>
    Public Shared Function GetExecString(ByVal SubCompanyID As Long, ByVal BeginDate As String, ByVal EndDate As String, ByVal WhereString As String) As String

        If BeginDate.GetType.Name = "String" Then
            BeginDate = Replace(BeginDate, "'", "''")
        End If

        If EndDate.GetType.Name = "String" Then
            EndDate = Replace(EndDate, "'", "''")
        End If

        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If

        GetExecString = "Sta_SalesmanResult " & SubCompanyID & ",'" & BeginDate & "','" & EndDate & "','" & WhereString & "'"
    End Function

    ''' <summary>
    ''' Returns the procedure name that prefixes both commands.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Sta_SalesmanResult"
    End Function
End Class
End Namespace
