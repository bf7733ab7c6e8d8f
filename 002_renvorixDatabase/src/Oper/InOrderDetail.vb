Namespace Oper
''' <summary>
''' Column names of Oper_InOrderDetail.
''' </summary>
Public Class InOrderDetail
    ''' <summary>
    ''' Each constant's value equals its own name, so SQL text for Oper_InOrderDetail can name
    ''' columns without bare literals.
    ''' </summary>
    Public Const BillID As String = "BillID"
    Public Const id As String = "id"
    Public Const Price0 As String = "Price0"
    Public Const [Money] As String = "Money"
    Public Const Price As String = "Price"
    Public Const Discount As String = "Discount"
    Public Const ActualMoney As String = "ActualMoney"
    Public Const ProductID As String = "ProductID"
    Public Const Quantity As String = "Quantity"
    Public Const PendingID As String = "PendingID"
    Public Const Remark As String = "Remark"

    ''' <summary>
    ''' The query has no where clause, so it reads every row unless a condition is appended.
    ''' </summary>
    Public Shared Function SelectString() As String
        Return "select * from Oper_InOrderDetail"
    End Function

    ''' <summary>
    ''' For example, "ProductID,Quantity" gives "select ProductID,Quantity from Oper_InOrderDetail".
    ''' Nothing leaves the column list empty.
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from Oper_InOrderDetail"
    End Function

    ''' <summary>
    ''' The trailing space after "set" lets column assignments be concatenated directly.
    ''' </summary>
    Public Shared Function UpdateString() As String
        Return "update Oper_InOrderDetail set "
    End Function

    ''' <summary>
    ''' With nothing appended, this statement deletes every row of the table.
    ''' </summary>
    Public Shared Function DeleteString() As String
        Return "delete from Oper_InOrderDetail"
    End Function

    ''' <summary>
    ''' Being Shared, it does not override Object.ToString, so code holding an instance as Object
    ''' still gets the inherited result.
    ''' </summary>
    Public Shared Function [ToString]() As String
        Return "Oper_InOrderDetail"
    End Function
End Class
End Namespace
