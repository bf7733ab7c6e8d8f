' Holds the column names of Mem_SalesPromotion, among them date-range, time and discount columns,
' and returns the SQL prefixes for that table. Callers supply the where, set and column text
' themselves.
Namespace Mem
Public Class SalesPromotion
    Public Const id As String = "id"
    Public Const Name As String = "Name"
    Public Const TimeType As String = "TimeType"
    Public Const TimeContent As String = "TimeContent"
    Public Const BeginDate As String = "BeginDate"
    Public Const EndDate As String = "EndDate"
    Public Const Type As String = "Type"
    Public Const ObjectName As String = "ObjectName"
    Public Const ObjectFullName As String = "ObjectFullName"
    Public Const Discount As String = "Discount"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const GroupPath As String = "GroupPath"
    Public Const GroupID As String = "GroupID"

    ''' <summary>
    ''' The result ends at the table name with no space, so any appended filter must begin with one.
    ''' </summary>
    Public Shared Function SelectString() As String
        Return "select * from Mem_SalesPromotion"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' colstring is inserted as given: BeginDate & "," & EndDate gives "select
        ' BeginDate,EndDate from Mem_SalesPromotion".
        Return "select " & colstring & " from Mem_SalesPromotion"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Mem_SalesPromotion set "
    End Function

    Public Shared Function DeleteString() As String
        Return "delete from Mem_SalesPromotion"
    End Function

    Public Shared Function [ToString]() As String
        Return "Mem_SalesPromotion"
    End Function
End Class
End Namespace
