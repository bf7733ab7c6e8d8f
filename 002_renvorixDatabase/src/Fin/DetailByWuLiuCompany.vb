Namespace Fin
''' <summary>
''' Builds the Fin_DetailByWuLiuCompany call from a company number and two date strings; the dates
''' have their quotes doubled and are wrapped in single quotes, while the number is appended
''' unquoted.
''' </summary>
Public Class DetailByWuLiuCompany

    '所有参数可以直接输入 ($signed$)
    Public Shared Function Exec(ByVal CompanyID As Long, ByVal BeginDate As String, ByVal EndDate As String) As ReturnResult
        If BeginDate.GetType.Name = "String" Then BeginDate = Replace(BeginDate, "'", "''")
        If EndDate.GetType.Name = "String" Then EndDate = Replace(EndDate, "'", "''")
        ' GetExecString below assembles the identical text without running it, so both must change
        ' together if the parameter list changes.
        Return My.MyDB.GetDataOption.ExecuteSQL("Fin_DetailByWuLiuCompany " & CompanyID & ",'" & BeginDate & "','" & EndDate & "'")
    End Function

    '所有参数可以直接输入 ($signed$)
    Public Shared Function GetExecString(ByVal CompanyID As Long, ByVal BeginDate As String, ByVal EndDate As String) As String
        If BeginDate.GetType.Name = "String" Then BeginDate = Replace(BeginDate, "'", "''")
        If EndDate.GetType.Name = "String" Then EndDate = Replace(EndDate, "'", "''")
        Return "Fin_DetailByWuLiuCompany " & CompanyID & ",'" & BeginDate & "','" & EndDate & "'"
    End Function

    Public Shared Shadows Function ToString() As String
        Return "Fin_DetailByWuLiuCompany"
    End Function

End Class
End Namespace
