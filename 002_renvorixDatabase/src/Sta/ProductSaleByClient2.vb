Namespace Sta
''' <summary>
''' Builds a call to one stored procedure by name. Each argument has its single quotes doubled, is
''' wrapped in single quotes and joined in XSTJ, CPTJ, KHTJ, KeyName order.
''' </summary>
Public Class ProductSaleByClient2
    Public Shared Function Exec(ByVal XSTJ As String, ByVal CPTJ As String, ByVal KHTJ As String, ByVal KeyName As String) As renvorix.ReturnResult
        ' Because the parameter is typed String, this test holds for any value that is not
        ' Nothing. A Nothing argument throws NullReferenceException at GetType before any SQL is
        ' built.
        If XSTJ.GetType.Name = "String" Then
            XSTJ = Replace(XSTJ, "'", "''")
        End If
        If CPTJ.GetType.Name = "String" Then
            CPTJ = Replace(CPTJ, "'", "''")
        End If
        If KHTJ.GetType.Name = "String" Then
            KHTJ = Replace(KHTJ, "'", "''")
        End If
        If KeyName.GetType.Name = "String" Then
            KeyName = Replace(KeyName, "'", "''")
        End If
        Return My.MyDB.GetDataOption.ExecuteSQL("Sta_ProductSaleByClient2 '" & XSTJ & "','" & CPTJ & "','" & KHTJ & "','" & KeyName & "'")
    End Function
    ''' <summary>
    ''' Builds the same text Exec runs without executing it. For example, XSTJ "a'b" with the other
    ''' three empty gives Sta_ProductSaleByClient2 'a''b','','',''.
    ''' </summary>
    Public Shared Function GetExecString(ByVal XSTJ As String, ByVal CPTJ As String, ByVal KHTJ As String, ByVal KeyName As String) As String
        If XSTJ.GetType.Name = "String" Then
            XSTJ = Replace(XSTJ, "'", "''")
        End If
        If CPTJ.GetType.Name = "String" Then
            CPTJ = Replace(CPTJ, "'", "''")
        End If
        If KHTJ.GetType.Name = "String" Then
            KHTJ = Replace(KHTJ, "'", "''")
        End If
        If KeyName.GetType.Name = "String" Then
            KeyName = Replace(KeyName, "'", "''")
        End If
        Return "Sta_ProductSaleByClient2 '" & XSTJ & "','" & CPTJ & "','" & KHTJ & "','" & KeyName & "'"
    End Function
    ''' <summary>
    ''' Shared Shadows hides Object.ToString by name, so Sta.ProductSaleByClient2.ToString() returns
    ''' only the procedure name, with no arguments.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Sta_ProductSaleByClient2"
    End Function
End Class
End Namespace
