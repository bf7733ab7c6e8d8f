Imports System.Data.SqlClient
Imports renvorix.DataOption
Namespace Sta
Public Class SaleTopBySupplier
    ''' <summary>
    ''' The two Long IDs are appended unquoted as decimal digits and need no escaping, while the
    ''' filter and order strings are quoted with single quotes doubled. SubCompanyID 5 and
    ''' StoreRoomID 12 give Sta_SaleTopBySupplier 'w',5,12,'o'.
    ''' </summary>
    Public Shared Function Exec(ByVal WhereString As String, ByVal SubCompanyID As Long, ByVal StoreRoomID As Long, ByVal OrderString As String) As ReturnResult

        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If

        If OrderString.GetType.Name = "String" Then
            OrderString = Replace(OrderString, "'", "''")
        End If

        Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_SaleTopBySupplier '" & WhereString & "'," & SubCompanyID & "," & StoreRoomID & ",'" & OrderString & "'")
    End Function

    ''' <summary>
    ''' Returns the identical command text without executing it. A negative ID such as -1 appears as
    ''' -1 in the argument list.
    ''' </summary>
    Public Shared Function GetExecString(ByVal WhereString As String, ByVal SubCompanyID As Long, ByVal StoreRoomID As Long, ByVal OrderString As String) As String

        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If

        If OrderString.GetType.Name = "String" Then
            OrderString = Replace(OrderString, "'", "''")
        End If

        GetExecString = "Sta_SaleTopBySupplier '" & WhereString & "'," & SubCompanyID & "," & StoreRoomID & ",'" & OrderString & "'"
    End Function

    ''' <summary>
    ''' Returns the procedure name.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Sta_SaleTopBySupplier"
    End Function
End Class
End Namespace
