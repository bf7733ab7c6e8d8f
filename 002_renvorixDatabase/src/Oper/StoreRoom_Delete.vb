Imports System.Data.SqlClient
Namespace Oper
''' <summary>
''' StoreRoom_Delete.vb
''' </summary>
Public Class StoreRoom_Delete
    ''' <summary>
    ''' StoreRoom_Delete
    ''' </summary>
    ''' <param name="StoreRoomID">(调用 BaseClasses.StoreRoom.GetdrpList)</param>
    ''' <returns>ReturnResult</returns>
    Public Shared Function Exec(ByVal StoreRoomID As Int64) As renvorix.ReturnResult
        Return My.MyDB.GetDataOption.ExecuteSQL("Oper_StoreRoom_Delete " & StoreRoomID & "")
    End Function

    ''' <summary>
    ''' StoreRoom_Delete
    ''' </summary>
    ''' <param name="StoreRoomID">(调用 BaseClasses.StoreRoom.GetdrpList)</param>
    ''' <returns>String</returns>
    Public Shared Function GetExecString(ByVal StoreRoomID As Int64) As String
        Return "Oper_StoreRoom_Delete " & StoreRoomID & ""
    End Function

    ''' <summary>
    ''' StoreRoom_Delete
    ''' </summary>
    ''' <returns>String</returns>
    Public Overloads Shared Function ToString() As String
        Return "Oper_StoreRoom_Delete"
    End Function
End Class
End Namespace
