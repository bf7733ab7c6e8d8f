Imports System.Data.SqlClient
Namespace Oper
''' <summary>
''' UpdateProductByInDetail.vb
''' </summary>
Public Class UpdateProductByInDetail
    ''' <summary>
    ''' UpdateProductByInDetail
    ''' </summary>
    ''' <param name="ProductID">(调用 BaseClasses.Product.GetdrpList)</param>
    ''' <param name="InQuantity">(数字类型)</param>
    ''' <param name="InMoney">(货币类型)</param>
    ''' <param name="InActualMoney">(货币类型)</param>
    ''' <returns>ReturnResult</returns>
    Public Shared Function Exec(ByVal ProductID As Int64, ByVal InQuantity As Int32, ByVal InMoney As Decimal, ByVal InActualMoney As Decimal) As renvorix.ReturnResult
        Return My.MyDB.GetDataOption.ExecuteSQL("Oper_UpdateProductByInDetail " & ProductID & "," & InQuantity & "," & InMoney & "," & InActualMoney & "")
    End Function

    ''' <summary>
    ''' UpdateProductByInDetail
    ''' </summary>
    ''' <param name="ProductID">(调用 BaseClasses.Product.GetdrpList)</param>
    ''' <param name="InQuantity">(数字类型)</param>
    ''' <param name="InMoney">(货币类型)</param>
    ''' <param name="InActualMoney">(货币类型)</param>
    ''' <returns>String</returns>
    Public Shared Function GetExecString(ByVal ProductID As Int64, ByVal InQuantity As Int32, ByVal InMoney As Decimal, ByVal InActualMoney As Decimal) As String
        Return "Oper_UpdateProductByInDetail " & ProductID & "," & InQuantity & "," & InMoney & "," & InActualMoney & ""
    End Function

    ''' <summary>
    ''' UpdateProductByInDetail
    ''' </summary>
    ''' <returns>String</returns>
    Public Overloads Shared Function ToString() As String
        Return "Oper_UpdateProductByInDetail"
    End Function
End Class
End Namespace
