Namespace Oper
Public Class ProductClipboardRecordAdd
    ''' <summary>
    ''' Five numeric arguments go unquoted in the order id, ProductID, Quantity, GroupID, CreatorID,
    ''' followed by the quoted KeyName and Remark. The arguments are unnamed, so this order must
    ''' match the procedure's parameter order.
    ''' </summary>
    Public Shared Function Exec(ByVal id As Long, ByVal ProductID As Long, ByVal Quantity As Integer, ByVal GroupID As Long, ByVal CreatorID As Long, ByVal KeyName As String, ByVal Remark As String) As ReturnResult
        ' Only the two text arguments need quote doubling; a Nothing Remark becomes ''.
        If TypeOf KeyName Is String Then KeyName = Replace(KeyName, "'", "''")
        If TypeOf Remark Is String Then Remark = Replace(Remark, "'", "''")
        Return My.MyDB.GetDataOption().ExecuteSQL("Oper_ProductClipboardRecordAdd " & id & "," & ProductID & "," & Quantity & "," & GroupID & "," & CreatorID & ",'" & KeyName & "','" & Remark & "'")
    End Function
    ''' <summary>
    ''' Returns the same command text without executing it. For example, 0,5,2,1,9,"k","" gives
    ''' Oper_ProductClipboardRecordAdd 0,5,2,1,9,'k',''.
    ''' </summary>
    Public Shared Function GetExecString(ByVal id As Long, ByVal ProductID As Long, ByVal Quantity As Integer, ByVal GroupID As Long, ByVal CreatorID As Long, ByVal KeyName As String, ByVal Remark As String) As String
        If TypeOf KeyName Is String Then KeyName = Replace(KeyName, "'", "''")
        If TypeOf Remark Is String Then Remark = Replace(Remark, "'", "''")
        Return "Oper_ProductClipboardRecordAdd " & id & "," & ProductID & "," & Quantity & "," & GroupID & "," & CreatorID & ",'" & KeyName & "','" & Remark & "'"
    End Function
    Public Shared Function ToString() As String
        Return "Oper_ProductClipboardRecordAdd"
    End Function

End Class
End Namespace
