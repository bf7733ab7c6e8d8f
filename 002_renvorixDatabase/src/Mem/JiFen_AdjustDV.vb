' Column-name constants for Mem_JiFen_AdjustDV, with a name accessor and select builders; each
' value is the constant's own name.
Namespace Mem
Public Class JiFen_AdjustDV
    Public Const id As String = "id"
    Public Const MemberID As String = "MemberID"
    Public Const [Date] As String = "Date"
    Public Const JiFen As String = "JiFen"
    Public Const Cause As String = "Cause"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const Recorder As String = "Recorder"
    Public Const Name As String = "Name"
    Public Const CardCode As String = "CardCode"
    Public Const SubCompany As String = "SubCompany"
    Public Shared Shadows Function ToString() As String
        Return "Mem_JiFen_AdjustDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Mem_JiFen_AdjustDV"
    End Function
    ''' <summary>
    ''' Builds "select &lt;colstring&gt; from Mem_JiFen_AdjustDV", so passing Name and CardCode
    ''' joined by a comma selects just those two columns.
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Mem_JiFen_AdjustDV"
    End Function
End Class
End Namespace
