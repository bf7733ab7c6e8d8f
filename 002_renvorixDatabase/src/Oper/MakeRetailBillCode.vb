Namespace Oper
Public Class MakeRetailBillCode
    ''' <summary>
    ''' Sends RecordID unquoted and SubCompanyID quoted after its quotes are doubled. For example,
    ''' 42 and "A1" give Oper_MakeRetailBillCode 42,'A1'.
    ''' </summary>
    Public Shared Function Exec(ByVal RecordID As Long, ByVal SubCompanyID As String) As ReturnResult
        If TypeOf SubCompanyID Is String Then SubCompanyID = Replace(SubCompanyID, "'", "''")
        Return My.MyDB.GetDataOption().ExecuteSQL("Oper_MakeRetailBillCode " & RecordID & ",'" & SubCompanyID & "'")
    End Function
    ''' <summary>
    ''' Returns the same text instead of executing it.
    ''' </summary>
    Public Shared Function GetExecString(ByVal RecordID As Long, ByVal SubCompanyID As String) As String
        If TypeOf SubCompanyID Is String Then SubCompanyID = Replace(SubCompanyID, "'", "''")
        Return "Oper_MakeRetailBillCode " & RecordID & ",'" & SubCompanyID & "'"
    End Function
    ''' <summary>
    ''' Bare procedure name.
    ''' </summary>
    Public Shared Function ToString() As String
        Return "Oper_MakeRetailBillCode"
    End Function

End Class
End Namespace
