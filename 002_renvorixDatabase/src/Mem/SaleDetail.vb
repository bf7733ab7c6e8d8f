' Gives the column names of Mem_SaleDetail, and shared functions return statement prefixes for it.
' Each string is built only from literals, so the results never vary between calls.
Namespace Mem
Public Class SaleDetail
    Public Const id As String = "id"
    Public Const MemberID As String = "MemberID"
    Public Const MemberType As String = "MemberType"
    Public Const [Date] As String = "Date"
    Public Const BillID As String = "BillID"
    Public Const BillType As String = "BillType"
    Public Const BillSN As String = "BillSN"
    Public Const SaleMoney As String = "SaleMoney"
    Public Const UseMoney As String = "UseMoney"
    Public Const JiFen As String = "JiFen"
    Public Const Recorder As String = "Recorder"
    ''' <summary>
    ''' This column is named SubCompany, unlike the SubCompanyID columns elsewhere in these classes,
    ''' so queries on this table must use this exact text.
    ''' </summary>
    Public Const SubCompany As String = "SubCompany"
    Public Const Remark As String = "Remark"

    Public Shared Function SelectString() As String
        Return "select * from Mem_SaleDetail"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' For example, BillType & "," & SaleMoney gives "select BillType,SaleMoney from
        ' Mem_SaleDetail".
        Return "select " & colstring & " from Mem_SaleDetail"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Mem_SaleDetail set "
    End Function

    Public Shared Function DeleteString() As String
        Return "delete from Mem_SaleDetail"
    End Function

    Public Shared Function [ToString]() As String
        Return "Mem_SaleDetail"
    End Function
End Class
End Namespace
