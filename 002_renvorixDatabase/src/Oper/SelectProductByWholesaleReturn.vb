Imports System.Data.SqlClient
Namespace Oper
''' <summary>
''' SelectProductByWholesaleReturn.vb
''' </summary>
Public Class SelectProductByWholesaleReturn
    ''' <summary>
    ''' SelectProductByWholesaleReturn
    ''' </summary>
    ''' <param name="ClientID">(调用 BaseClasses.Client.GetdrpList)</param>
    ''' <param name="StoreRoomID">(调用 BaseClasses.StoreRoom.GetdrpList)</param>
    ''' <param name="WhereString">(字符窜类型)</param>
    ''' <param name="KeyName">(字符窜类型)</param>
    ''' <param name="PageIndexStr">(字符窜类型)</param>
    ''' <param name="PageSizeStr">(字符窜类型)</param>
    ''' <returns>ReturnResult</returns>
    Public Shared Function Exec(ByVal ClientID As String, ByVal StoreRoomID As String, ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As renvorix.ReturnResult
        ' Each of the six String arguments is escaped the same way. The type test is always true
        ' for a value that is not Nothing, so every single quote becomes two. Any Nothing argument
        ' throws NullReferenceException at GetType, before the call text exists.
        If ClientID.GetType.Name = "String" Then ClientID = Replace(ClientID, "'", "''")
        If StoreRoomID.GetType.Name = "String" Then StoreRoomID = Replace(StoreRoomID, "'", "''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
        ' Page index and page size stay text and are quoted rather than converted, so a value that
        ' is not a number is not caught here and reaches the procedure as given.
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        ' The arguments go in a fixed order: client, store room, where text, key, page index, page
        ' size, each in single quotes. For example, 5, 3, Name like '%a%', ID, 1, 20 give
        ' Oper_SelectProductByWholesaleReturn '5','3','Name like ''%a%''','ID','1','20'. The
        ' doubled quotes let the where text arrive as one literal argument.
        Return My.MyDB.MainDataoption.ExecuteSQL("Oper_SelectProductByWholesaleReturn '" & ClientID & "','" & StoreRoomID & "','" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function

    ''' <summary>
    ''' SelectProductByWholesaleReturn
    ''' </summary>
    ''' <param name="ClientID">(调用 BaseClasses.Client.GetdrpList)</param>
    ''' <param name="StoreRoomID">(调用 BaseClasses.StoreRoom.GetdrpList)</param>
    ''' <param name="WhereString">(字符窜类型)</param>
    ''' <param name="KeyName">(字符窜类型)</param>
    ''' <param name="PageIndexStr">(字符窜类型)</param>
    ''' <param name="PageSizeStr">(字符窜类型)</param>
    ''' <returns>String</returns>
    Public Shared Function GetExecString(ByVal ClientID As String, ByVal StoreRoomID As String, ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
        ' Uses the same escaping as Exec. A Nothing argument fails here in the same way.
        If ClientID.GetType.Name = "String" Then ClientID = Replace(ClientID, "'", "''")
        If StoreRoomID.GetType.Name = "String" Then StoreRoomID = Replace(StoreRoomID, "'", "''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        ' Matches Exec's argument order exactly but returns the command text instead of sending
        ' it.
        Return "Oper_SelectProductByWholesaleReturn '" & ClientID & "','" & StoreRoomID & "','" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function

    ''' <summary>
    ''' SelectProductByWholesaleReturn
    ''' </summary>
    ''' <returns>String</returns>
    Public Overloads Shared Function ToString() As String
        ' Returns the bare procedure name with no arguments.
        Return "Oper_SelectProductByWholesaleReturn"
    End Function
End Class
End Namespace
