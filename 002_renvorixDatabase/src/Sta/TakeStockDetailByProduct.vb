Namespace Sta
    
''' <summary>
''' Wraps the Sta_TakeStockDetailByProduct stored procedure with the same three parts: Exec runs the
''' call, GetExecString returns its text, and ToString returns the name.
''' </summary>
Public Class TakeStockDetailByProduct
    
    
    ''' <summary>
    ''' Sends six quoted arguments in the order StoreRoomID, WhereString, OrderString, KeyName, page
    ''' index, page size; StoreRoomID is sent as text even if it holds a number.
    ''' </summary>
    Shared Function Exec(ByVal StoreRoomID As String, ByVal WhereString As String, ByVal OrderString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String)  As ReturnResult
        ' Doubling quotes keeps a value such as the where fragment name='a' from closing the
        ' literal early: it arrives as name=''a''.
        If StoreRoomID.GetType.Name = "String" Then StoreRoomID = Replace(StoreRoomID, "'","''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'","''")
        If OrderString.GetType.Name = "String" Then OrderString = Replace(OrderString, "'","''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'","''")
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'","''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'","''")
        ' For ("3","","Qty","ID","2","50") the text is Sta_TakeStockDetailByProduct
        ' '3','','Qty','ID','2','50'; an empty string still yields an empty quoted argument.
        Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_TakeStockDetailByProduct '" & StoreRoomID & "','" & WhereString & "','" & OrderString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function
    
    
    ''' <summary>
    ''' Uses the same escaping and text as Exec but does not touch the database, so the two must
    ''' stay in step.
    ''' </summary>
    Shared Function GetExecString(ByVal StoreRoomID As String, ByVal WhereString As String, ByVal OrderString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
        If StoreRoomID.GetType.Name = "String" Then StoreRoomID = Replace(StoreRoomID, "'","''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'","''")
        If OrderString.GetType.Name = "String" Then OrderString = Replace(OrderString, "'","''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'","''")
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'","''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'","''")
        GetExecString = "Sta_TakeStockDetailByProduct '" & StoreRoomID & "','" & WhereString & "','" & OrderString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function

    Public Shared Overloads Function ToString() As String
        Return "Sta_TakeStockDetailByProduct"
    End Function
End Class
End Namespace
