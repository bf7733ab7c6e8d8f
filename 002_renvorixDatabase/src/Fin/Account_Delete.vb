Namespace Fin
''' <summary>
''' Forms the command Fin_Account_Delete followed by the account number, either running it through
''' ExecuteSQL or returning it as text.
''' </summary>
Public Class Account_Delete

    '所有参数可以直接输入 ($signed$)
    Public Shared Function Exec(ByVal AccountID As Long) As ReturnResult
        ' The Long is written as bare digits, so 42 gives Fin_Account_Delete 42; the trailing
        ' empty string appends nothing.
        Return My.MyDB.GetDataOption.ExecuteSQL("Fin_Account_Delete " & AccountID & "")
    End Function

    '所有参数可以直接输入 ($signed$)
    Public Shared Function GetExecString(ByVal AccountID As Long) As String
        Return "Fin_Account_Delete " & AccountID & ""
    End Function

    Public Shared Shadows Function ToString() As String
        Return "Fin_Account_Delete"
    End Function

End Class
End Namespace
