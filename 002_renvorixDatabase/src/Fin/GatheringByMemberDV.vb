' Collects the column names of the Fin_GatheringByMemberDV table or view as string constants and
' offers Shared functions that return the object name and select statements over it. The members
' share no state, and each constant's text is identical to its identifier. ToString and both
' SelectString overloads spell the object name separately and must stay identical.
Namespace Fin
Public Class GatheringByMemberDV
#Region " 列名 "
    Public Const id            As String = "id"
    ''' <summary>
    ''' Date is escaped with brackets because it is a language keyword.
    ''' </summary>
    Public Const [Date]        As String = "Date"
    Public Const BillCode      As String = "BillCode"
    Public Const BeforeMoney   As String = "BeforeMoney"
    Public Const Money         As String = "Money"
    Public Const MemberID      As String = "MemberID"
    Public Const MemberType    As String = "MemberType"
    Public Const SubjectID     As String = "SubjectID"
    Public Const AccountID     As String = "AccountID"
    Public Const SubCompanyID  As String = "SubCompanyID"
    Public Const GatheringType  As String = "GatheringType"
    Public Const Remark        As String = "Remark"
    Public Const Recorder      As String = "Recorder"
    Public Const Auditing      As String = "Auditing"
    Public Const BillSN        As String = "BillSN"
    Public Const MemberName    As String = "MemberName"
    Public Const CardCode      As String = "CardCode"
    Public Const MemberNameSpell  As String = "MemberNameSpell"
    Public Const SubCompany    As String = "SubCompany"
    Public Const Account       As String = "Account"
    Public Const SubjectPath   As String = "SubjectPath"
    Public Const PresentMoney  As String = "PresentMoney"
    Public Const AfterMoney    As String = "AfterMoney"
#End Region

    ''' <summary>
    ''' Called on the class, it gives "Fin_GatheringByMemberDV", which is the same name the select
    ''' strings read from.
    ''' </summary>
    Public Overloads Shared Function ToString() As String
        Return "Fin_GatheringByMemberDV"
    End Function

    ''' <summary>
    ''' Every column comes back through "*", whether or not it is named above.
    ''' </summary>
    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_GatheringByMemberDV"
    End Function

    ''' <summary>
    ''' The column list passes through as written. For example, BeforeMoney &amp; "," &amp;
    ''' AfterMoney gives "select BeforeMoney,AfterMoney from Fin_GatheringByMemberDV".
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_GatheringByMemberDV"
    End Function
End Class
End Namespace
