' Names the columns of the Mem_GouWuDV database object as string constants and builds plain select
' statements against it. Each constant's value equals its own name, so callers can index result
' columns without writing literal strings.
Namespace Mem
Public Class GouWuDV
    Public Const id As String = "id"
    Public Const CardCode As String = "CardCode"
    ''' <summary>
    ''' The brackets let Date, a Visual Basic keyword, serve as the constant's name; the column key
    ''' itself is plain "Date".
    ''' </summary>
    Public Const [Date] As String = "Date"
    Public Const Money As String = "Money"
    Public Const ValidPeriod As String = "ValidPeriod"
    Public Const PassWord As String = "PassWord"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const AccountID As String = "AccountID"
    Public Const SubjectID As String = "SubjectID"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const State As String = "State"
    Public Const PaymentMoney As String = "PaymentMoney"
    Public Const AvailableMoney As String = "AvailableMoney"
    Public Const LastSaleTime As String = "LastSaleTime"
    Public Const SubjectPath As String = "SubjectPath"
    Public Const AccountName As String = "AccountName"
    Public Shared Shadows Function ToString() As String
        Return "Mem_GouWuDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Mem_GouWuDV"
    End Function
    ''' <summary>
    ''' Inserts colstring verbatim, so "id,Money" gives "select id,Money from Mem_GouWuDV".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Mem_GouWuDV"
    End Function
End Class
End Namespace
