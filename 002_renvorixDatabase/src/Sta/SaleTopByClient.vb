Imports System.Data.SqlClient
Imports renvorix.DataOption
Namespace Sta
Public Class SaleTopByClient
    ''' <summary>
    ''' Sends Sta_SaleTopByClient with the filter and order text as two quoted literals, each with
    ''' its single quotes doubled first, and returns ExecuteSQL's ReturnResult. A Nothing argument
    ''' throws at GetType.
    ''' </summary>
    Public Shared Function Exec(ByVal WhereString As String, ByVal OrderString As String) As ReturnResult

        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If

        If OrderString.GetType.Name = "String" Then
            OrderString = Replace(OrderString, "'", "''")
        End If

        Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_SaleTopByClient '" & WhereString & "','" & OrderString & "'")
    End Function

    ''' <summary>
    ''' Produces the exact text Exec would run, for example Sta_SaleTopByClient 'a=1','b' for inputs
    ''' a=1 and b.
    ''' </summary>
    Public Shared Function GetExecString(ByVal WhereString As String, ByVal OrderString As String) As String

        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If

        If OrderString.GetType.Name = "String" Then
            OrderString = Replace(OrderString, "'", "''")
        End If

        GetExecString = "Sta_SaleTopByClient '" & WhereString & "','" & OrderString & "'"
    End Function

    ''' <summary>
    ''' Returns the procedure name that prefixes both commands.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Sta_SaleTopByClient"
    End Function
End Class
End Namespace
