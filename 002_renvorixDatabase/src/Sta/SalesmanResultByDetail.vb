Imports System.Data.SqlClient
Imports renvorix.DataOption
Namespace Sta
Public Class SalesmanResultByDetail
    ''' <summary>
    ''' Calls Sta_SalesmanResultByDetail with a filter and two paging values, all three quoted as
    ''' strings, and returns ExecuteSQL's ReturnResult.
    ''' </summary>
    Public Shared Function Exec(ByVal Where As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As ReturnResult

        ' Doubling the quotes turns a filter like x='y' into x=''y'' inside the literal. A Nothing
        ' value throws before any SQL is sent.
        If Where.GetType.Name = "String" Then
            Where = Replace(Where, "'", "''")
        End If

        If PageIndexStr.GetType.Name = "String" Then
            PageIndexStr = Replace(PageIndexStr, "'", "''")
        End If

        If PageSizeStr.GetType.Name = "String" Then
            PageSizeStr = Replace(PageSizeStr, "'", "''")
        End If

        Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_SalesmanResultByDetail '" & Where & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function

    ''' <summary>
    ''' Returns the text Exec would run, for instance Sta_SalesmanResultByDetail 'f','1','10' for
    ''' filter f, page 1 and size 10.
    ''' </summary>
    Public Shared Function GetExecString(ByVal Where As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String

        If Where.GetType.Name = "String" Then
            Where = Replace(Where, "'", "''")
        End If

        If PageIndexStr.GetType.Name = "String" Then
            PageIndexStr = Replace(PageIndexStr, "'", "''")
        End If

        If PageSizeStr.GetType.Name = "String" Then
            PageSizeStr = Replace(PageSizeStr, "'", "''")
        End If

        GetExecString = "Sta_SalesmanResultByDetail '" & Where & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function

    ''' <summary>
    ''' Returns the procedure name.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Sta_SalesmanResultByDetail"
    End Function
End Class
End Namespace
