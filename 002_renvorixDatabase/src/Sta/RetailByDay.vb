Namespace Sta
Public Class RetailByDay
    ''' <summary>
    ''' In this single-argument form, the escaped filter is the only literal passed to
    ''' Sta_RetailByDay.
    ''' </summary>
    Public Shared Function Exec(ByVal WhereString As String) As renvorix.ReturnResult
        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If
        Return My.MyDB.GetDataOption.ExecuteSQL("Sta_RetailByDay '" & WhereString & "'")
    End Function
    ''' <summary>
    ''' For example, Name='A' becomes Sta_RetailByDay 'Name=''A''', which SQL parsing reads back as
    ''' the single string Name='A'.
    ''' </summary>
    Public Shared Function GetExecString(ByVal WhereString As String) As String
        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If
        Return "Sta_RetailByDay '" & WhereString & "'"
    End Function
    Public Shared Shadows Function ToString() As String
        Return "Sta_RetailByDay"
    End Function
End Class
End Namespace
