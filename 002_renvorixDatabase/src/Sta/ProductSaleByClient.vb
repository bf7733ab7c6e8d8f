Imports System.Data.sqlclient
Namespace Sta
    ''' <summary>
    ''' Exec and GetExecString build one four-argument call whose order must stay identical in both.
    ''' </summary>
    Public Class ProductSaleByClient
        Public Shared Function Exec(ByVal XSTJ As String, ByVal CPTJ As String, ByVal KHTJ As String, ByVal KeyName As String) As ReturnResult
            ' XSTJ, CPTJ, KHTJ and KeyName each have single quotes doubled. A Nothing value throws
            ' NullReferenceException.
            If XSTJ.GetType.Name = "String" Then XSTJ = Replace(XSTJ, "'", "''")
            If CPTJ.GetType.Name = "String" Then CPTJ = Replace(CPTJ, "'", "''")
            If KHTJ.GetType.Name = "String" Then KHTJ = Replace(KHTJ, "'", "''")
            If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
            ' All four values are quoted, in the order XSTJ, CPTJ, KHTJ, KeyName, e.g. a'b, c, d,
            ' ID gives Sta_ProductSaleByClient 'a''b','c','d','ID'.
            Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_ProductSaleByClient '" & XSTJ & "','" & CPTJ & "','" & KHTJ & "','" & KeyName & "'")
        End Function
        ''' <summary>
        ''' Returns the text Exec would run, with the same quote doubling.
        ''' </summary>
        Public Shared Function GetExecString(ByVal XSTJ As String, ByVal CPTJ As String, ByVal KHTJ As String, ByVal KeyName As String) As String
            If XSTJ.GetType.Name = "String" Then XSTJ = Replace(XSTJ, "'", "''")
            If CPTJ.GetType.Name = "String" Then CPTJ = Replace(CPTJ, "'", "''")
            If KHTJ.GetType.Name = "String" Then KHTJ = Replace(KHTJ, "'", "''")
            If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
            GetExecString = "Sta_ProductSaleByClient '" & XSTJ & "','" & CPTJ & "','" & KHTJ & "','" & KeyName & "'"
        End Function
        ''' <summary>
        ''' Returns the procedure name that begins the command text.
        ''' </summary>
        Overloads Shared Function ToString() As String
            ToString = "Sta_ProductSaleByClient"
        End Function
    End Class
End Namespace
