' Holds constants naming each column of the Fin_GatheringPayment table or view, and Shared helpers
' for its name and select statements. The constants fall into three blank-line groups, but they
' behave the same. ToString and both SelectString overloads repeat the object name, which must
' match across the three.
Namespace Fin
Public Class GatheringPayment
#Region " 列名 "
    Public Const id        As String = "id"
    ''' <summary>
    ''' Date is a keyword, hence the brackets.
    ''' </summary>
    Public Const [Date]    As String = "Date"
    Public Const BillCode  As String = "BillCode"
    Public Const Money     As String = "Money"
    Public Const Transactor As String = "Transactor"
    Public Const ChequeCode As String = "ChequeCode"
    Public Const Remark    As String = "Remark"
    Public Const Recorder  As String = "Recorder"

    Public Const AccountID As String = "AccountID"
    Public Const ClientID  As String = "ClientID"
    Public Const SubjectID As String = "SubjectID"
    Public Const SubjectPath  As String = "SubjectPath"
    Public Const SubCompanyID  As String = "SubCompanyID"

    Public Const ClientName As String = "ClientName"
    Public Const ClientNameSpell As String = "ClientNameSpell"
    Public Const SubCompany      As String = "SubCompany"
    Public Const Account         As String = "Account"
    Public Const BillType        As String = "BillType"
    Public Const Type            As String = "Type"
#End Region

    ''' <summary>
    ''' Returns "Fin_GatheringPayment": the Fin prefix followed by the class name.
    ''' </summary>
    Public Overloads Shared Function ToString() As String
        Return "Fin_GatheringPayment"
    End Function

    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_GatheringPayment"
    End Function

    ''' <summary>
    ''' For example, BillType &amp; "," &amp; Money gives "select BillType,Money from
    ''' Fin_GatheringPayment"; the list is not checked.
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_GatheringPayment"
    End Function
End Class
End Namespace
