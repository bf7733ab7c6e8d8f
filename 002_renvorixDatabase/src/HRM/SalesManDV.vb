' Gives each column of the HRM_SalesManDV table or view a string constant and provides Shared
' helpers for its name and select text. The object name is repeated in ToString and both
' SelectString overloads, so the three must be changed together.
Namespace HRM
Public Class SalesManDV
#Region " 列名 "
    Public Const id                As String = "id"
    Public Const SN                As String = "SN"
    Public Const Name              As String = "Name"
    Public Const SubCompanyID      As String = "SubCompanyID"
    Public Const YearQuota         As String = "YearQuota"
    Public Const QuarterQuota      As String = "QuarterQuota"
    Public Const MonthQuota        As String = "MonthQuota"
    Public Const WeekQuota         As String = "WeekQuota"
    Public Const SubCompany        As String = "SubCompany"
#End Region

    ''' <summary>
    ''' Returns "HRM_SalesManDV": the HRM namespace, an underscore, then the class name.
    ''' </summary>
    Public Overloads Shared Function ToString() As String
        Return "HRM_SalesManDV"
    End Function

    Public Overloads Shared Function SelectString() As String
        Return "select * from HRM_SalesManDV"
    End Function

    ''' <summary>
    ''' For example, Name &amp; "," &amp; MonthQuota yields "select Name,MonthQuota from
    ''' HRM_SalesManDV".
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from HRM_SalesManDV"
    End Function
End Class
End Namespace
