' Collects the column names of HRM_SalesMan, including four quota columns, with shared functions
' that return SQL prefixes for that table. Callers finish each statement by appending clauses.
Namespace HRM
Public Class SalesMan
    Public Const id As String = "id"
    Public Const SN As String = "SN"
    Public Const Name As String = "Name"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const YearQuota As String = "YearQuota"
    Public Const QuarterQuota As String = "QuarterQuota"
    Public Const MonthQuota As String = "MonthQuota"
    Public Const WeekQuota As String = "WeekQuota"

    Public Shared Function SelectString() As String
        Return "select * from HRM_SalesMan"
    End Function

    ''' <summary>
    ''' Column constants are joined with commas into colstring: YearQuota &amp; "," &amp; MonthQuota
    ''' yields "select YearQuota,MonthQuota from HRM_SalesMan".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from HRM_SalesMan"
    End Function

    Public Shared Function UpdateString() As String
        Return "update HRM_SalesMan set "
    End Function

    ''' <summary>
    ''' If nothing is appended, this deletes all rows of HRM_SalesMan.
    ''' </summary>
    Public Shared Function DeleteString() As String
        Return "delete from HRM_SalesMan"
    End Function

    Public Shared Function [ToString]() As String
        Return "HRM_SalesMan"
    End Function
End Class
End Namespace
