' Lists the columns of the Mem_Card_ReplacementDV table or view as constants and returns select
' text for it. The object name is written in ToString and in both SelectString overloads, and the
' three must match.
Namespace Mem
Public Class Card_ReplacementDV
#Region " 列名 "
    Public Const id        As String = "id"
    Public Const MemberID  As String = "MemberID"
    Public Const OldCardCode   As String = "OldCardCode"
    Public Const NewCardCode   As String = "NewCardCode"
    ''' <summary>
    ''' The brackets escape the Date keyword.
    ''' </summary>
    Public Const [Date]    As String = "Date"
    Public Const Cause     As String = "Cause"
    Public Const Remark    As String = "Remark"
    Public Const Name      As String = "Name"

#End Region

    Public Overloads Shared Function ToString() As String
        Return "Mem_Card_ReplacementDV"
    End Function

    Public Overloads Shared Function SelectString() As String
        Return "select * from Mem_Card_ReplacementDV"
    End Function

    ''' <summary>
    ''' For example, OldCardCode &amp; "," &amp; NewCardCode gives "select OldCardCode,NewCardCode
    ''' from Mem_Card_ReplacementDV".
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Mem_Card_ReplacementDV"
    End Function
End Class
End Namespace
