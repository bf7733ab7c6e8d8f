Imports System.Data.SqlClient
Namespace Oper
''' <summary>
''' SubCompany_Delete.vb
''' </summary>
Public Class SubCompany_Delete
    ''' <summary>
    ''' SubCompany_Delete
    ''' </summary>
    ''' <param name="SubCompanyID">(调用 BaseClasses.SubCompany.GetdrpList)</param>
    ''' <returns>ReturnResult</returns>
    Public Shared Function Exec(ByVal SubCompanyID As Int64) As renvorix.ReturnResult
        Return My.MyDB.GetDataOption.ExecuteSQL("Oper_SubCompany_Delete " & SubCompanyID & "")
    End Function

    ''' <summary>
    ''' SubCompany_Delete
    ''' </summary>
    ''' <param name="SubCompanyID">(调用 BaseClasses.SubCompany.GetdrpList)</param>
    ''' <returns>String</returns>
    Public Shared Function GetExecString(ByVal SubCompanyID As Int64) As String
        Return "Oper_SubCompany_Delete " & SubCompanyID & ""
    End Function

    ''' <summary>
    ''' SubCompany_Delete
    ''' </summary>
    ''' <returns>String</returns>
    Public Overloads Shared Function ToString() As String
        Return "Oper_SubCompany_Delete"
    End Function
End Class
End Namespace
