' Names the columns of the Fin_ReceivableByOtherDV table or view as string constants and returns
' select statements for it. Nothing is stored. ToString and both SelectString overloads repeat the
' object name, which must be identical in all three.
Namespace Fin
Public Class ReceivableByOtherDV
#Region " 列名 "
    Public Const id            As String = "id"
    ''' <summary>
    ''' Date is escaped with brackets as a keyword.
    ''' </summary>
    Public Const [Date]        As String = "Date"
    Public Const BillCode      As String = "BillCode"
    Public Const Money         As String = "Money"
    Public Const ClientID      As String = "ClientID"
    Public Const Cause         As String = "Cause"
    Public Const Recorder      As String = "Recorder"
    Public Const SubCompanyID  As String = "SubCompanyID"
    Public Const Auditing      As String = "Auditing"
    Public Const PrintTimes    As String = "PrintTimes"
    Public Const SubCompany    As String = "SubCompany"
    Public Const ClientName    As String = "ClientName"
#End Region

    Public Overloads Shared Function ToString() As String
        Return "Fin_ReceivableByOtherDV"
    End Function

    Public Overloads Shared Function SelectString() As String
        Return "select * from Fin_ReceivableByOtherDV"
    End Function

    ''' <summary>
    ''' For example, ClientName &amp; "," &amp; Money gives "select ClientName,Money from
    ''' Fin_ReceivableByOtherDV"; colstring passes through unchanged.
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Fin_ReceivableByOtherDV"
    End Function
End Class
End Namespace
