Namespace Sta
    
''' <summary>
''' Wraps Sta_UnsalableProduct: Exec runs the call, GetExecString returns the identical text, and
''' ToString gives the procedure name.
''' </summary>
Public Class UnsalableProduct
    
    
    ''' <summary>
    ''' DateString is passed as text, so its format is whatever the procedure parses; no date
    ''' conversion happens here.
    ''' </summary>
    Shared Function Exec(ByVal DateString As String, ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String)  As ReturnResult
        ' Quote doubling keeps each value within its own literal; a Nothing argument throws at
        ' GetType.
        If DateString.GetType.Name = "String" Then DateString = Replace(DateString, "'","''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'","''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'","''")
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'","''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'","''")
        ' For ("D","","ID","1","10") the text is Sta_UnsalableProduct 'D','','ID','1','10'.
        Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_UnsalableProduct '" & DateString & "','" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
    End Function
    
    
    ''' <summary>
    ''' Builds the text Exec sends without running it, so both must change together.
    ''' </summary>
    Shared Function GetExecString(ByVal DateString As String, ByVal WhereString As String, ByVal KeyName As String, ByVal PageIndexStr As String, ByVal PageSizeStr As String) As String
        If DateString.GetType.Name = "String" Then DateString = Replace(DateString, "'","''")
        If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'","''")
        If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'","''")
        If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'","''")
        If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'","''")
        GetExecString = "Sta_UnsalableProduct '" & DateString & "','" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
    End Function

    ''' <summary>
    ''' Returns the procedure name alone, with no arguments.
    ''' </summary>
    Public Shared Overloads Function ToString() As String
        Return "Sta_UnsalableProduct"
    End Function
End Class
End Namespace
