Namespace Oper
Public Class SelectProductByIn
    ''' <summary>
    ''' Executes through My.MyDB.MainDataoption, as SelectProductByAdjust does. It sends the store
    ''' room ID and WhereString as two quoted strings.
    ''' </summary>
    Public Shared Function Exec(ByVal StoreRoomID As String, ByVal WhereString As String) As ReturnResult
        ' Quotes are doubled so each value stays within its literal; Nothing becomes ''.
        If TypeOf StoreRoomID Is String Then StoreRoomID = Replace(StoreRoomID, "'", "''")
        If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
        Return My.MyDB.MainDataoption.ExecuteSQL("Oper_SelectProductByIn '" & StoreRoomID & "','" & WhereString & "'")
    End Function
    ''' <summary>
    ''' Returns the same text without executing it.
    ''' </summary>
    Public Shared Function GetExecString(ByVal StoreRoomID As String, ByVal WhereString As String) As String
        If TypeOf StoreRoomID Is String Then StoreRoomID = Replace(StoreRoomID, "'", "''")
        If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
        Return "Oper_SelectProductByIn '" & StoreRoomID & "','" & WhereString & "'"
    End Function
    Public Shared Function ToString() As String
        Return "Oper_SelectProductByIn"
    End Function

End Class
End Namespace
