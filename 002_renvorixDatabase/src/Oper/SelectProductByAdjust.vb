Namespace Oper
Public Class SelectProductByAdjust
    ''' <summary>
    ''' Executes through My.MyDB.MainDataoption, unlike the wrappers here that call GetDataOption().
    ''' The store room IDs are typed as String and sent quoted: the source room first, then the
    ''' target room, then WhereString.
    ''' </summary>
    Public Shared Function Exec(ByVal FromStoreRoomID As String, ByVal ToStoreRoomID As String, ByVal WhereString As String) As ReturnResult
        ' Each of the three text arguments has its single quotes doubled; Nothing becomes ''.
        If TypeOf FromStoreRoomID Is String Then FromStoreRoomID = Replace(FromStoreRoomID, "'", "''")
        If TypeOf ToStoreRoomID Is String Then ToStoreRoomID = Replace(ToStoreRoomID, "'", "''")
        If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
        Return My.MyDB.MainDataoption.ExecuteSQL("Oper_SelectProductByAdjust '" & FromStoreRoomID & "','" & ToStoreRoomID & "','" & WhereString & "'")
    End Function
    ''' <summary>
    ''' Gives the same command text without running it. The text itself does not show which data
    ''' option Exec uses.
    ''' </summary>
    Public Shared Function GetExecString(ByVal FromStoreRoomID As String, ByVal ToStoreRoomID As String, ByVal WhereString As String) As String
        If TypeOf FromStoreRoomID Is String Then FromStoreRoomID = Replace(FromStoreRoomID, "'", "''")
        If TypeOf ToStoreRoomID Is String Then ToStoreRoomID = Replace(ToStoreRoomID, "'", "''")
        If TypeOf WhereString Is String Then WhereString = Replace(WhereString, "'", "''")
        Return "Oper_SelectProductByAdjust '" & FromStoreRoomID & "','" & ToStoreRoomID & "','" & WhereString & "'"
    End Function
    ''' <summary>
    ''' Bare procedure name.
    ''' </summary>
    Public Shared Function ToString() As String
        Return "Oper_SelectProductByAdjust"
    End Function

End Class
End Namespace
