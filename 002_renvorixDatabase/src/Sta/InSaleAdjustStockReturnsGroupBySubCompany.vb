Imports System.Data.sqlclient
Namespace Sta
    Public Class InSaleAdjustStockReturnsGroupBySubCompany
        ''' <summary>
        ''' TableID is a Long written bare before the one quoted argument, so TableID 12 with
        ''' WhereString a'b sends ...GroupBySubCompany 12,'a''b'.
        ''' </summary>
        Public Shared Function Exec(ByVal TableID As Long, ByVal WhereString As String) As ReturnResult
            ' A Nothing WhereString throws NullReferenceException here.
            If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
            Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_InSaleAdjustStockReturnsGroupBySubCompany " & TableID & ",'" & WhereString & "'")
        End Function
        ''' <summary>
        ''' Produces the same text as Exec without running it.
        ''' </summary>
        Public Shared Function GetExecString(ByVal TableID As Long, ByVal WhereString As String) As String
            If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
            GetExecString = "Sta_InSaleAdjustStockReturnsGroupBySubCompany " & TableID & ",'" & WhereString & "'"
        End Function
        Overloads Shared Function ToString() As String
            ToString = "Sta_InSaleAdjustStockReturnsGroupBySubCompany"
        End Function
    End Class
End Namespace
