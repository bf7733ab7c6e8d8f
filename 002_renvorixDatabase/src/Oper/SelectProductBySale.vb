Imports System.Data.SqlClient
Namespace Oper
''' <summary>
''' SelectProductBySale.vb
''' </summary>
Public Class SelectProductBySale
    ''' <summary>
    ''' SelectProductBySale
    ''' </summary>
    ''' <param name="StoreRoomID">(调用 BaseClasses.StoreRoom.GetdrpList)</param>
    ''' <param name="WhereString">(字符窜类型)</param>
    ''' <returns>ReturnResult</returns>
    Public Shared Function Exec(ByVal StoreRoomID As String, ByVal WhereString As String) As renvorix.ReturnResult
        ' StoreRoomID is a String here, not an Int64 as in SelectProductByInReturn, so its quotes
        ' are doubled too, and a Nothing value throws at GetType.
        If StoreRoomID.GetType.Name = "String" Then StoreRoomID = Replace(StoreRoomID, "'", "''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        ' Both arguments are sent quoted, so a store room ID of 7 goes as '7'. For example, 7 and
        ' x'y give Oper_SelectProductBySale '7','x''y', run through MainDataoption.
        Return My.MyDB.MainDataoption.ExecuteSQL("Oper_SelectProductBySale '" & StoreRoomID & "','" & WhereString & "'")
    End Function

    ''' <summary>
    ''' SelectProductBySale
    ''' </summary>
    ''' <param name="StoreRoomID">(调用 BaseClasses.StoreRoom.GetdrpList)</param>
    ''' <param name="WhereString">(字符窜类型)</param>
    ''' <returns>String</returns>
    Public Shared Function GetExecString(ByVal StoreRoomID As String, ByVal WhereString As String) As String
        If StoreRoomID.GetType.Name = "String" Then StoreRoomID = Replace(StoreRoomID, "'", "''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        ' Returns the same text Exec would run, without running it.
        Return "Oper_SelectProductBySale '" & StoreRoomID & "','" & WhereString & "'"
    End Function

    ''' <summary>
    ''' SelectProductBySale
    ''' </summary>
    ''' <returns>String</returns>
    Public Overloads Shared Function ToString() As String
        ' Returns the bare procedure name with no arguments.
        Return "Oper_SelectProductBySale"
    End Function
End Class
End Namespace
