Imports System.Data.SqlClient
Imports renvorix.DataOption
Namespace Sta
Public Class SalesmanResultBySum
    ''' <summary>
    ''' Runs Sta_SalesmanResultBySum with one quoted filter argument, after doubling its single
    ''' quotes. A Nothing argument throws at GetType.
    ''' </summary>
    Public Shared Function Exec(ByVal Where As String) As ReturnResult

        If Where.GetType.Name = "String" Then
            Where = Replace(Where, "'", "''")
        End If

        Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_SalesmanResultBySum '" & Where & "'")
    End Function

    ''' <summary>
    ''' Returns that same one-argument command text without executing it.
    ''' </summary>
    Public Shared Function GetExecString(ByVal Where As String) As String

        If Where.GetType.Name = "String" Then
            Where = Replace(Where, "'", "''")
        End If

        GetExecString = "Sta_SalesmanResultBySum '" & Where & "'"
    End Function

    ''' <summary>
    ''' Returns the procedure name.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Sta_SalesmanResultBySum"
    End Function
End Class
End Namespace
