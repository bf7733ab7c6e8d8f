' Column-name constants for Mem_MoneyToOtherSaleDV, with ToString giving the object name and
' SelectString building queries on it. Const values are copied into calling code at compile time,
' so changing one means rebuilding its callers.
Namespace Mem
Public Class MoneyToOtherSaleDV
    Public Const id As String = "id"
    Public Const MemberID As String = "MemberID"
    Public Const MemberType As String = "MemberType"
    ''' <summary>
    ''' The brackets escape the Date keyword so it can name the constant; the column key itself is
    ''' plain Date.
    ''' </summary>
    Public Const [Date] As String = "Date"
    Public Const BillID As String = "BillID"
    Public Const BillType As String = "BillType"
    Public Const BillSN As String = "BillSN"
    Public Const SaleMoney As String = "SaleMoney"
    Public Const UseMoney As String = "UseMoney"
    Public Const JiFen As String = "JiFen"
    Public Const Recorder As String = "Recorder"
    Public Const SubCompany As String = "SubCompany"
    Public Const Remark As String = "Remark"
    Public Const MemberName As String = "MemberName"
    Public Const CardCode As String = "CardCode"
    Public Shared Shadows Function ToString() As String
        Return "Mem_MoneyToOtherSaleDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Mem_MoneyToOtherSaleDV"
    End Function
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Mem_MoneyToOtherSaleDV"
    End Function
End Class
End Namespace
