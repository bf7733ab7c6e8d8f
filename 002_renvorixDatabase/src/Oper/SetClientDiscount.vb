Imports System.Data.SqlClient
Namespace Oper
''' <summary>
''' SetClientDiscount.vb
''' </summary>
Public Class SetClientDiscount
    ''' <summary>
    ''' SetClientDiscount
    ''' </summary>
    ''' <param name="ProductID">(调用 BaseClasses.Product.GetdrpList)</param>
    ''' <param name="ClientID">(调用 BaseClasses.Client.GetdrpList)</param>
    ''' <param name="Discount">(货币类型)</param>
    ''' <returns>ReturnResult</returns>
    Public Shared Function Exec(ByVal ProductID As Int64, ByVal ClientID As Int64, ByVal Discount As Decimal) As renvorix.ReturnResult
        Return My.MyDB.GetDataOption.ExecuteSQL("Oper_SetClientDiscount " & ProductID & "," & ClientID & "," & Discount & "")
    End Function

    ''' <summary>
    ''' SetClientDiscount
    ''' </summary>
    ''' <param name="ProductID">(调用 BaseClasses.Product.GetdrpList)</param>
    ''' <param name="ClientID">(调用 BaseClasses.Client.GetdrpList)</param>
    ''' <param name="Discount">(货币类型)</param>
    ''' <returns>String</returns>
    Public Shared Function GetExecString(ByVal ProductID As Int64, ByVal ClientID As Int64, ByVal Discount As Decimal) As String
        Return "Oper_SetClientDiscount " & ProductID & "," & ClientID & "," & Discount & ""
    End Function

    ''' <summary>
    ''' SetClientDiscount
    ''' </summary>
    ''' <returns>String</returns>
    Public Overloads Shared Function ToString() As String
        Return "Oper_SetClientDiscount"
    End Function
End Class
End Namespace
