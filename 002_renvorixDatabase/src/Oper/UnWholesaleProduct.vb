Imports System.Data.SqlClient
Namespace Oper
''' <summary>
''' UnWholesaleProduct.vb
''' </summary>
Public Class UnWholesaleProduct
    ''' <summary>
    ''' UnWholesaleProduct
    ''' </summary>
    ''' <param name="ClientID">(调用 BaseClasses.Client.GetdrpList)</param>
    ''' <param name="KeyName">(字符窜类型)</param>
    ''' <param name="PageIndexStr">(字符窜类型)</param>
    ''' <param name="PageSizeStr">(字符窜类型)</param>
    ''' <returns>ReturnResult</returns>
    Public Shared Function Exec(ByVal ClientID As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As renvorix.ReturnResult
        ' All four arguments are strings, so each has its quotes doubled. The first one that is
        ' Nothing throws at GetType, before anything is sent.
        If ClientID.GetType.Name = "String" Then ClientID = Replace(ClientID, "'", "''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
        ' The page index and page size are kept as text, with no numeric check here.
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        ' The arguments are quoted in this order: client, key, page index, page size. For example,
        ' 8, ID, 2, 20 give Oper_UnWholesaleProduct '8','ID','2','20', sent through GetDataOption.
        Return My.MyDB.GetDataOption.ExecuteSQL("Oper_UnWholesaleProduct '" & ClientID & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function

    ''' <summary>
    ''' UnWholesaleProduct
    ''' </summary>
    ''' <param name="ClientID">(调用 BaseClasses.Client.GetdrpList)</param>
    ''' <param name="KeyName">(字符窜类型)</param>
    ''' <param name="PageIndexStr">(字符窜类型)</param>
    ''' <param name="PageSizeStr">(字符窜类型)</param>
    ''' <returns>String</returns>
    Public Shared Function GetExecString(ByVal ClientID As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
        ' Uses the same escaping as Exec, so the returned text matches what Exec would run.
        If ClientID.GetType.Name = "String" Then ClientID = Replace(ClientID, "'", "''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
        ' Returns the command text unrun, with the same argument order as Exec.
        Return "Oper_UnWholesaleProduct '" & ClientID & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function

    ''' <summary>
    ''' UnWholesaleProduct
    ''' </summary>
    ''' <returns>String</returns>
    Public Overloads Shared Function ToString() As String
        ' Returns the bare procedure name with no arguments.
        Return "Oper_UnWholesaleProduct"
    End Function
End Class
End Namespace
