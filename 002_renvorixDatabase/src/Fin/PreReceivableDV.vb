' Provides string constants for each column of the Fin_PreReceivableDV table or view and Shared
' helpers returning its name and select statements. The class stores nothing and needs no
' instance. The object name appears separately in ToString and in both SelectString overloads, and
' all three must match if it changes.
Namespace Fin
Public Class PreReceivableDV
#Region " 列名 "
    Public Const id                As String = "id"
    ''' <summary>
    ''' Date is a keyword, so it is written in brackets.
    ''' </summary>
    Public Const [Date]            As String = "Date"
    Public Const BillCode          As String = "BillCode"
    Public Const ClientID          As String = "ClientID"
    Public Const Money             As String = "Money"
    Public Const AccountID         As String = "AccountID"
    Public Const SubCompanyID      As String = "SubCompanyID"
    Public Const SubjectID         As String = "SubjectID"
    Public Const Transactor        As String = "Transactor"
    Public Const ChequeCode        As String = "ChequeCode"
    Public Const Remark            As String = "Remark"
    Public Const Recorder          As String = "Recorder"
    Public Const Auditing          As String = "Auditing"
    Public Const ReturnMoney       As String = "ReturnMoney"
    Public Const UnReturnMoney     As String = "UnReturnMoney"
    Public Const ClientName        As String = "ClientName"
    Public Const ClientNameSpell   As String = "ClientNameSpell"
    Public Const SubCompany        As String = "SubCompany"
    Public Const Account           As String = "Account"
    Public Const SubjectPath       As String = "SubjectPath"
#End Region

    ''' <summary>
    ''' Returns "Fin_PreReceivableDV", the namespace prefix joined to the class name.
    ''' </summary>
    Public Overloads Shared Function ToString() As String
        Return "Fin_PreReceivableDV"
    End Function

    ''' <summary>
    ''' "*" returns whatever columns the object holds, including any not named here.
    ''' </summary>
    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_PreReceivableDV"
    End Function

    ''' <summary>
    ''' For example, ClientName &amp; "," &amp; UnReturnMoney gives "select ClientName,UnReturnMoney
    ''' from Fin_PreReceivableDV"; the text is used as given.
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_PreReceivableDV"
    End Function
End Class
End Namespace
