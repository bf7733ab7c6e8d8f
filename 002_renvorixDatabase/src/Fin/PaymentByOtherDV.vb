' Collects the column names of the Fin_PaymentByOtherDV table or view as constants and composes
' select text for it. The members are Shared and stateless. ToString and the two SelectString
' overloads each spell out the object name, which must match across the three.
Namespace Fin
Public Class PaymentByOtherDV
#Region " 列名 "
    Public Const id            As String = "id"
    ''' <summary>
    ''' The brackets escape the Date keyword; the value is plain Date.
    ''' </summary>
    Public Const [Date]        As String = "Date"
    Public Const BillCode      As String = "BillCode"
    Public Const Money         As String = "Money"
    Public Const Transactor    As String = "Transactor"
    Public Const ChequeCode    As String = "ChequeCode"
    Public Const Remark        As String = "Remark"
    Public Const AccountID     As String = "AccountID"
    Public Const SubjectID     As String = "SubjectID"
    Public Const SubCompanyID  As String = "SubCompanyID"
    Public Const Cause         As String = "Cause"
    Public Const Recorder      As String = "Recorder"
    Public Const Auditing      As String = "Auditing"
    Public Const PrintTimes    As String = "PrintTimes"

    Public Const SubjectPath   As String = "SubjectPath"
    Public Const SubCompany    As String = "SubCompany"
    Public Const Account       As String = "Account"
#End Region

    ''' <summary>
    ''' Gives "Fin_PaymentByOtherDV": the namespace, an underscore and the class name.
    ''' </summary>
    Public Overloads Shared Function ToString() As String
        Return "Fin_PaymentByOtherDV"
    End Function

    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_PaymentByOtherDV"
    End Function

    ''' <summary>
    ''' For example, Cause &amp; "," &amp; Money gives "select Cause,Money from
    ''' Fin_PaymentByOtherDV"; colstring is not examined.
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_PaymentByOtherDV"
    End Function
End Class
End Namespace
