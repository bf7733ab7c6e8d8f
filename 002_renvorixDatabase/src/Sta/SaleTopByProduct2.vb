Imports System.Data.SqlClient
Imports renvorix.DataOption
Namespace Sta
Public Class SaleTopByProduct2
    ''' <summary>
    ''' Calls Sta_SaleTopByProduct2 with five quoted arguments: a filter, a column string, a key and
    ''' two paging values. Unlike SaleTopByProduct, it takes no order or store-room argument.
    ''' </summary>
    Public Shared Function Exec(ByVal WhereString As String, ByVal ColString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As ReturnResult

        ' Doubles single quotes in each argument so a value cannot end its literal early. The type
        ' checks pass for any non-Nothing String, and Nothing throws NullReferenceException.
        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If

        If ColString.GetType.Name = "String" Then
            ColString = Replace(ColString, "'", "''")
        End If

        If KeyName.GetType.Name = "String" Then
            KeyName = Replace(KeyName, "'", "''")
        End If

        If PageIndexStr.GetType.Name = "String" Then
            PageIndexStr = Replace(PageIndexStr, "'", "''")
        End If

        If PageSizeStr.GetType.Name = "String" Then
            PageSizeStr = Replace(PageSizeStr, "'", "''")
        End If

        ' With ColString a,b, PageIndexStr 2 and PageSizeStr 50, and the others empty, the text
        ' sent is Sta_SaleTopByProduct2 '','a,b','','2','50'.
        Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_SaleTopByProduct2 '" & WhereString & "','" & ColString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function

    ''' <summary>
    ''' Builds that same text without running it.
    ''' </summary>
    Public Shared Function GetExecString(ByVal WhereString As String, ByVal ColString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String

        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If

        If ColString.GetType.Name = "String" Then
            ColString = Replace(ColString, "'", "''")
        End If

        If KeyName.GetType.Name = "String" Then
            KeyName = Replace(KeyName, "'", "''")
        End If

        If PageIndexStr.GetType.Name = "String" Then
            PageIndexStr = Replace(PageIndexStr, "'", "''")
        End If

        If PageSizeStr.GetType.Name = "String" Then
            PageSizeStr = Replace(PageSizeStr, "'", "''")
        End If

        GetExecString = "Sta_SaleTopByProduct2 '" & WhereString & "','" & ColString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function

    ''' <summary>
    ''' Returns the name of the procedure both methods call.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Sta_SaleTopByProduct2"
    End Function
End Class
End Namespace
