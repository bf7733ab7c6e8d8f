Imports System.Data.SqlClient
Namespace Oper
''' <summary>
''' SubCompany_Creat.vb
''' </summary>
Public Class SubCompany_Creat
    ''' <summary>
    ''' SubCompany_Creat
    ''' </summary>
    ''' <param name="SubCompanyName">(字符窜类型)</param>
    ''' <returns>ReturnResult</returns>
    Public Shared Function Exec(ByVal SubCompanyName As String) As renvorix.ReturnResult
        ' A Nothing name throws NullReferenceException at GetType. Any other name has its single
        ' quotes doubled.
        If SubCompanyName.GetType.Name = "String" Then SubCompanyName = Replace(SubCompanyName, "'", "''")
        ' Sends the single quoted argument through GetDataOption. For example, A'B gives
        ' Oper_SubCompany_Creat 'A''B', and an empty name gives ''.
        Return My.MyDB.GetDataOption.ExecuteSQL("Oper_SubCompany_Creat '" & SubCompanyName & "'")
    End Function

    ''' <summary>
    ''' SubCompany_Creat
    ''' </summary>
    ''' <param name="SubCompanyName">(字符窜类型)</param>
    ''' <returns>String</returns>
    Public Shared Function GetExecString(ByVal SubCompanyName As String) As String
        If SubCompanyName.GetType.Name = "String" Then SubCompanyName = Replace(SubCompanyName, "'", "''")
        ' Builds the same text as Exec and returns it unrun.
        Return "Oper_SubCompany_Creat '" & SubCompanyName & "'"
    End Function

    ''' <summary>
    ''' SubCompany_Creat
    ''' </summary>
    ''' <returns>String</returns>
    Public Overloads Shared Function ToString() As String
        ' Returns the bare procedure name with no arguments.
        Return "Oper_SubCompany_Creat"
    End Function
End Class
End Namespace
