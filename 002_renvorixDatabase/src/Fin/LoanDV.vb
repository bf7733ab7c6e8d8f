' Exposes the column names of the Fin_LoanDV table or view as string constants and builds select
' text against it. Each value equals its identifier, and the class holds no state. The object name
' is hard-coded in ToString and in both SelectString overloads, so a rename touches all three.
Namespace Fin
Public Class LoanDV
#Region " 列名 "
    Public Const id            As String = "id"
    Public Const BillCode      As String = "BillCode"
    ''' <summary>
    ''' The brackets escape the Date keyword.
    ''' </summary>
    Public Const [Date]        As String = "Date"
    Public Const Loaner        As String = "Loaner"
    Public Const Money         As String = "Money"
    Public Const AccountID     As String = "AccountID"
    Public Const SubCompanyID  As String = "SubCompanyID"
    Public Const SubjectID     As String = "SubjectID"
    Public Const Remark        As String = "Remark"
    Public Const Recorder      As String = "Recorder"
    Public Const Auditing      As String = "Auditing"
    Public Const isIn          As String = "isIn"
    Public Const RepaymentMoney   As String = "RepaymentMoney"
    Public Const UnRepaymentMoney As String = "UnRepaymentMoney"
    Public Const SubCompany    As String = "SubCompany"
    Public Const Account       As String = "Account"
    Public Const SubjectPath   As String = "SubjectPath"
#End Region

    ''' <summary>
    ''' Called on the class, it gives "Fin_LoanDV".
    ''' </summary>
    Public Overloads Shared Function ToString() As String
        Return "Fin_LoanDV"
    End Function

    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_LoanDV"
    End Function

    ''' <summary>
    ''' For example, RepaymentMoney &amp; "," &amp; UnRepaymentMoney yields "select
    ''' RepaymentMoney,UnRepaymentMoney from Fin_LoanDV"; colstring passes through unchanged.
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_LoanDV"
    End Function
End Class
End Namespace
