' Defines one string constant per column of the Fin_GatheringByOtherDV table or view and Shared
' helpers for its name and select statements. Nothing is stored, so the members work
' independently. The object name appears literally in ToString and in both SelectString overloads,
' and those three copies must agree.
Namespace Fin
Public Class GatheringByOtherDV
#Region " 列名 "
    Public Const id                As String = "id"
    ''' <summary>
    ''' The brackets let the keyword Date serve as an identifier.
    ''' </summary>
    Public Const [Date]            As String = "Date"
    Public Const BillCode          As String = "BillCode"
    Public Const Money             As String = "Money"
    Public Const SubjectID         As String = "SubjectID"
    Public Const AccountID         As String = "AccountID"
    Public Const SubCompanyID      As String = "SubCompanyID"
    Public Const ChequeCode        As String = "ChequeCode"
    Public Const Transactor        As String = "Transactor"
    Public Const Cause             As String = "Cause"
    Public Const Remark            As String = "Remark"
    Public Const Recorder          As String = "Recorder"
    Public Const Auditing      As String = "Auditing"
    Public Const PrintTimes        As String = "PrintTimes"

    Public Const SubCompany   As String = "SubCompany"
    Public Const Account As String = "Account"
    Public Const SubjectPath As String = "SubjectPath"
#End Region

    ''' <summary>
    ''' Returns "Fin_GatheringByOtherDV", the namespace prefix plus the class name.
    ''' </summary>
    Public Overloads Shared Function ToString() As String
        Return "Fin_GatheringByOtherDV"
    End Function

    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_GatheringByOtherDV"
    End Function

    ''' <summary>
    ''' Splices colstring in verbatim. For example, Cause &amp; "," &amp; Money yields "select
    ''' Cause,Money from Fin_GatheringByOtherDV".
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_GatheringByOtherDV"
    End Function
End Class
End Namespace
