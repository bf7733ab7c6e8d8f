Imports System.Data.SqlClient
Namespace Oper
''' <summary>
''' SetSalePrice.vb
''' </summary>
Public Class SetSalePrice
    ''' <summary>
    ''' SetSalePrice
    ''' </summary>
    ''' <param name="ProductID">(调用 BaseClasses.Product.GetdrpList)</param>
    ''' <param name="Category">(调用 BaseClasses.Category.GetdrpList)</param>
    ''' <param name="Discount">(货币类型)</param>
    ''' <param name="Price">(货币类型)</param>
    ''' <returns>ReturnResult</returns>
    Public Shared Function Exec(ByVal ProductID As Int64, ByVal Category As String, ByVal Discount As Decimal, ByVal Price As Decimal) As renvorix.ReturnResult
        If Category.GetType.Name = "String" Then Category = Replace(Category, "'", "''")
        Return My.MyDB.GetDataOption.ExecuteSQL("Oper_SetSalePrice " & ProductID & ",'" & Category & "'," & Discount & "," & Price & "")
    End Function

    ''' <summary>
    ''' SetSalePrice
    ''' </summary>
    ''' <param name="ProductID">(调用 BaseClasses.Product.GetdrpList)</param>
    ''' <param name="Category">(调用 BaseClasses.Category.GetdrpList)</param>
    ''' <param name="Discount">(货币类型)</param>
    ''' <param name="Price">(货币类型)</param>
    ''' <returns>String</returns>
    Public Shared Function GetExecString(ByVal ProductID As Int64, ByVal Category As String, ByVal Discount As Decimal, ByVal Price As Decimal) As String
        If Category.GetType.Name = "String" Then Category = Replace(Category, "'", "''")
        Return "Oper_SetSalePrice " & ProductID & ",'" & Category & "'," & Discount & "," & Price & ""
    End Function

    ''' <summary>
    ''' SetSalePrice
    ''' </summary>
    ''' <returns>String</returns>
    Public Overloads Shared Function ToString() As String
        Return "Oper_SetSalePrice"
    End Function
End Class
End Namespace
