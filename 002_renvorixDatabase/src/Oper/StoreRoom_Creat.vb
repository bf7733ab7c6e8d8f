Imports System.Data.SqlClient
Namespace Oper
''' <summary>
''' StoreRoom_Creat.vb
''' </summary>
Public Class StoreRoom_Creat
    ''' <summary>
    ''' StoreRoom_Creat
    ''' </summary>
    ''' <param name="StoreRoomName">(字符窜类型)</param>
    ''' <param name="SubCompanyID">(数字类型)</param>
    ''' <returns>ReturnResult</returns>
    Public Shared Function Exec(ByVal StoreRoomName As String, ByVal SubCompanyID As Int64) As renvorix.ReturnResult
        ' Only the name needs escaping, because SubCompanyID is an Int64 and is appended as
        ' digits.
        If StoreRoomName.GetType.Name = "String" Then StoreRoomName = Replace(StoreRoomName, "'", "''")
        ' The name is quoted and the ID is appended bare. For example, East'wing and 2 give
        ' Oper_StoreRoom_Creat 'East''wing',2, run through GetDataOption.
        Return My.MyDB.GetDataOption.ExecuteSQL("Oper_StoreRoom_Creat '" & StoreRoomName & "'," & SubCompanyID & "")
    End Function

    ''' <summary>
    ''' StoreRoom_Creat
    ''' </summary>
    ''' <param name="StoreRoomName">(字符窜类型)</param>
    ''' <param name="SubCompanyID">(数字类型)</param>
    ''' <returns>String</returns>
    Public Shared Function GetExecString(ByVal StoreRoomName As String, ByVal SubCompanyID As Int64) As String
        If StoreRoomName.GetType.Name = "String" Then StoreRoomName = Replace(StoreRoomName, "'", "''")
        ' Builds the same text as Exec and returns it unrun.
        Return "Oper_StoreRoom_Creat '" & StoreRoomName & "'," & SubCompanyID & ""
    End Function

    ''' <summary>
    ''' StoreRoom_Creat
    ''' </summary>
    ''' <returns>String</returns>
    Public Overloads Shared Function ToString() As String
        ' Returns the bare procedure name with no arguments.
        Return "Oper_StoreRoom_Creat"
    End Function
End Class
End Namespace
