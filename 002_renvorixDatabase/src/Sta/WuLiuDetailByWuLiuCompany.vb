Imports System.Data.SqlClient

Namespace Sta
''' <summary>
''' Builds one command text, the name Sta_WuLiuDetailByWuLiuCompany followed by three quoted
''' arguments; Exec runs it and GetExecString only returns it.
''' </summary>
Public Class WuLiuDetailByWuLiuCompany
    Public Shared Function Exec(ByVal BeginDate As String, ByVal EndDate As String, ByVal WhereString As String) As ReturnResult
        ' For a String parameter, GetType.Name is "String" whenever the value is not Nothing, so
        ' the check always passes; a Nothing argument makes GetType throw NullReferenceException.
        If BeginDate.GetType.Name = "String" Then
            ' Doubling each single quote keeps the value inside its quoted argument: x='y' becomes
            ' x=''y''.
            BeginDate = Replace(BeginDate, "'", "''")
        End If

        If EndDate.GetType.Name = "String" Then
            EndDate = Replace(EndDate, "'", "''")
        End If

        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If

        ' For a, b and x='y' the text is Sta_WuLiuDetailByWuLiuCompany 'a','b','x=''y''', which is
        ' passed to ExecuteSQL; its ReturnResult is returned unchanged.
        Return My.MyDB.GetDataOption.ExecuteSQL("Sta_WuLiuDetailByWuLiuCompany '" & BeginDate & "','" & EndDate & "','" & WhereString & "'")
    End Function

    ''' <summary>
    ''' Applies the same escaping and builds the same text as Exec but does not run it, so the two
    ''' must change together if the argument list changes.
    ''' </summary>
    Public Shared Function GetExecString(ByVal BeginDate As String, ByVal EndDate As String, ByVal WhereString As String) As String
        If BeginDate.GetType.Name = "String" Then
            BeginDate = Replace(BeginDate, "'", "''")
        End If

        If EndDate.GetType.Name = "String" Then
            EndDate = Replace(EndDate, "'", "''")
        End If

        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If

        Return "Sta_WuLiuDetailByWuLiuCompany '" & BeginDate & "','" & EndDate & "','" & WhereString & "'"
    End Function

    Public Shared Shadows Function ToString() As String
        ToString = "Sta_WuLiuDetailByWuLiuCompany"
    End Function
End Class
End Namespace
