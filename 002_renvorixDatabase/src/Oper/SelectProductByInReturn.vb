Imports System.Data.SqlClient
Namespace Oper
''' <summary>
''' SelectProductByInReturn.vb
''' </summary>
Public Class SelectProductByInReturn
    ''' <summary>
    ''' SelectProductByInReturn
    ''' </summary>
    ''' <param name="StoreRoomID">(调用 BaseClasses.StoreRoom.GetdrpList)</param>
    ''' <param name="SupplierID">(调用 BaseClasses.Supplier.GetdrpList)</param>
    ''' <param name="WhereString">(字符窜类型)</param>
    ''' <returns>ReturnResult</returns>
    Public Shared Function Exec(ByVal StoreRoomID As Int64, ByVal SupplierID As Int64, ByVal WhereString As String) As renvorix.ReturnResult
        ' For any argument that is not Nothing, the type name is always "String", so every single
        ' quote is doubled. A Nothing WhereString throws NullReferenceException here, before any
        ' SQL is built.
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        ' The two Int64 IDs are appended unquoted as plain digits, and only WhereString is wrapped
        ' in quotes. For example, 4, 9 and can't give Oper_SelectProductByInReturn 4,9,'can''t',
        ' which MainDataoption.ExecuteSQL then runs.
        Return My.MyDB.MainDataoption.ExecuteSQL("Oper_SelectProductByInReturn " & StoreRoomID & "," & SupplierID & ",'" & WhereString & "'")
    End Function

    ''' <summary>
    ''' SelectProductByInReturn
    ''' </summary>
    ''' <param name="StoreRoomID">(调用 BaseClasses.StoreRoom.GetdrpList)</param>
    ''' <param name="SupplierID">(调用 BaseClasses.Supplier.GetdrpList)</param>
    ''' <param name="WhereString">(字符窜类型)</param>
    ''' <returns>String</returns>
    Public Shared Function GetExecString(ByVal StoreRoomID As Int64, ByVal SupplierID As Int64, ByVal WhereString As String) As String
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
        ' Builds exactly the text Exec runs but returns it unrun, so any change to the escaping or
        ' argument order must be made in both methods.
        Return "Oper_SelectProductByInReturn " & StoreRoomID & "," & SupplierID & ",'" & WhereString & "'"
    End Function

    ''' <summary>
    ''' SelectProductByInReturn
    ''' </summary>
    ''' <returns>String</returns>
    Public Overloads Shared Function ToString() As String
        ' Returns only the procedure name, which is the first token of the text Exec and
        ' GetExecString build.
        Return "Oper_SelectProductByInReturn"
    End Function
End Class
End Namespace
