Namespace Sta
''' <summary>
''' Wraps Sta_SaleByDetail, which takes six positional arguments. Exec runs the call and
''' GetExecString only returns its text; both apply identical quote doubling.
''' </summary>
Public Class SaleByDetail
    ''' <summary>
    ''' No argument is validated beyond escaping. Empty strings pass through as '' literals and are
    ''' interpreted by the procedure.
    ''' </summary>
    Public Shared Function Exec(ByVal WhereString As String, ByVal SaleForm As String, ByVal SortString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As renvorix.ReturnResult
        ' Each of the six checks below is true for any non-Nothing String. A Nothing value in any
        ' position throws before the command is sent.
        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If
        If SaleForm.GetType.Name = "String" Then
            SaleForm = Replace(SaleForm, "'", "''")
        End If
        ' SortString is escaped and quoted like the others, so it arrives at the procedure as a
        ' string value, not as SQL text spliced into the command.
        If SortString.GetType.Name = "String" Then
            SortString = Replace(SortString, "'", "''")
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
        ' The six literals must stay in this order: WhereString, SaleForm, SortString, KeyName,
        ' PageIndexStr, PageSizeStr.
        Return My.MyDB.GetDataOption.ExecuteSQL("Sta_SaleByDetail '" & WhereString & "','" & SaleForm & "','" & SortString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function
    ''' <summary>
    ''' Example: WhereString "a", SaleForm "1", SortString "ID", KeyName "k", page "1", size "20"
    ''' yields Sta_SaleByDetail 'a','1','ID','k','1','20'.
    ''' </summary>
    Public Shared Function GetExecString(ByVal WhereString As String, ByVal SaleForm As String, ByVal SortString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If
        If SaleForm.GetType.Name = "String" Then
            SaleForm = Replace(SaleForm, "'", "''")
        End If
        If SortString.GetType.Name = "String" Then
            SortString = Replace(SortString, "'", "''")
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
        Return "Sta_SaleByDetail '" & WhereString & "','" & SaleForm & "','" & SortString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function
    ''' <summary>
    ''' Returns just the procedure name, hiding Object.ToString for calls made through the class
    ''' name.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Sta_SaleByDetail"
    End Function
End Class
End Namespace
