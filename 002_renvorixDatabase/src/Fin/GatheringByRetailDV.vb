' Maps the columns of the Fin_GatheringByRetailDV table or view to string constants and builds its
' select statements. The class keeps no state. ToString and both SelectString overloads repeat the
' object name, so changing it means editing all three.
Namespace Fin
Public Class GatheringByRetailDV
#Region " 列名 "
    Public Const id            As String = "id"
    ''' <summary>
    ''' Date is bracketed because it is a keyword; the value is unchanged.
    ''' </summary>
    Public Const [Date]        As String = "Date"
    Public Const BillCode      As String = "BillCode"
    Public Const SalesMan      As String = "SalesMan"
    Public Const ReceivableMoney As String = "ReceivableMoney"
    Public Const Money         As String = "Money"
    Public Const SubjectID      As String = "SubjectID"
    Public Const AccountID     As String = "AccountID"
    Public Const SubCompanyID   As String = "SubCompanyID"
    Public Const Remark        As String = "Remark"
    Public Const Recorder      As String = "Recorder"
    Public Const Auditing      As String = "Auditing"

    Public Const SubCompany    As String = "SubCompany"
    Public Const Account       As String = "Account"
    Public Const SubjectPath   As String = "SubjectPath"
#End Region

    Public Overloads Shared Function ToString() As String
        Return "Fin_GatheringByRetailDV"
    End Function

    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_GatheringByRetailDV"
    End Function

    ''' <summary>
    ''' For example, ReceivableMoney &amp; "," &amp; Money gives "select ReceivableMoney,Money from
    ''' Fin_GatheringByRetailDV"; colstring is not validated.
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_GatheringByRetailDV"
    End Function
End Class
End Namespace
