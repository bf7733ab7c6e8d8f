Imports System.Data.SqlClient
Imports renvorix.DataOption
Namespace Sta
Public Class SaleTopByProduct
    ''' <summary>
    ''' Calls Sta_SaleTopByProduct with six positional string arguments. StoreRoomID and the paging
    ''' values are strings here, so they are quoted like the filter and reach the procedure as text
    ''' rather than numbers.
    ''' </summary>
    Public Shared Function Exec(ByVal WhereString As String, ByVal OrderString As String, ByVal StoreRoomID As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As ReturnResult

        ' Every argument is escaped the same way, by doubling single quotes, so an input such as
        ' it's arrives as the literal 'it''s'. A Nothing argument throws at GetType before any
        ' command is built.
        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If

        If OrderString.GetType.Name = "String" Then
            OrderString = Replace(OrderString, "'", "''")
        End If

        If StoreRoomID.GetType.Name = "String" Then
            StoreRoomID = Replace(StoreRoomID, "'", "''")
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

        ' For StoreRoomID 3, PageIndexStr 1 and PageSizeStr 20 with the other values empty, the
        ' text is Sta_SaleTopByProduct '','','3','','1','20'.
        Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_SaleTopByProduct '" & WhereString & "','" & OrderString & "','" & StoreRoomID & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function

    ''' <summary>
    ''' Returns the same command string as Exec without executing it. Both methods' argument lists
    ''' and order have to stay in step with each other and with the procedure's parameters.
    ''' </summary>
    Public Shared Function GetExecString(ByVal WhereString As String, ByVal OrderString As String, ByVal StoreRoomID As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String

        If WhereString.GetType.Name = "String" Then
            WhereString = Replace(WhereString, "'", "''")
        End If

        If OrderString.GetType.Name = "String" Then
            OrderString = Replace(OrderString, "'", "''")
        End If

        If StoreRoomID.GetType.Name = "String" Then
            StoreRoomID = Replace(StoreRoomID, "'", "''")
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

        GetExecString = "Sta_SaleTopByProduct '" & WhereString & "','" & OrderString & "','" & StoreRoomID & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function

    ''' <summary>
    ''' Returns the procedure name used as the command prefix.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Sta_SaleTopByProduct"
    End Function
End Class
End Namespace
