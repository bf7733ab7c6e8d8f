Namespace Sta
''' <summary>
''' Wraps Sta_SaleGainByDetail. Exec executes the built command, while GetExecString returns the
''' identical text for use elsewhere.
''' </summary>
Public Class SaleGainByDetail
    ''' <summary>
    ''' The result is whatever ExecuteSQL yields. All six values reach the procedure as quoted
    ''' strings, even the page numbers.
    ''' </summary>
    Public Shared Function Exec(ByVal WhereString As String, ByVal SaleForm As String, ByVal CBHSFS As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As renvorix.ReturnResult
        ' Because the parameter is declared String, this test succeeds for every non-Nothing
        ' value. Nothing fails at GetType.
        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If
        If SaleForm.GetType.Name = "String" Then
            SaleForm = Replace(SaleForm, "'", "''")
        End If
        If CBHSFS.GetType.Name = "String" Then
            CBHSFS = Replace(CBHSFS, "'", "''")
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
        ' The order is positional: WhereString, SaleForm, CBHSFS, KeyName, PageIndexStr,
        ' PageSizeStr. Reordering it would shift every value into the wrong parameter.
        Return My.MyDB.GetDataOption.ExecuteSQL("Sta_SaleGainByDetail '" & WhereString & "','" & SaleForm & "','" & CBHSFS & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function
    ''' <summary>
    ''' Example: six empty strings give Sta_SaleGainByDetail '','','','','','', so empty values
    ''' still produce six literals.
    ''' </summary>
    Public Shared Function GetExecString(ByVal WhereString As String, ByVal SaleForm As String, ByVal CBHSFS As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If
        If SaleForm.GetType.Name = "String" Then
            SaleForm = Replace(SaleForm, "'", "''")
        End If
        If CBHSFS.GetType.Name = "String" Then
            CBHSFS = Replace(CBHSFS, "'", "''")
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
        ' Must stay textually identical to the string in Exec, so that callers who run this text
        ' get the same call.
        Return "Sta_SaleGainByDetail '" & WhereString & "','" & SaleForm & "','" & CBHSFS & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function
    ''' <summary>
    ''' Shared Shadows makes Sta.SaleGainByDetail.ToString() return the procedure name instead of
    ''' the type name.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Sta_SaleGainByDetail"
    End Function
End Class
End Namespace
