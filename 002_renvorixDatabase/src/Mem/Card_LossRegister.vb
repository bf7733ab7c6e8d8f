' Defines the column names of Mem_Card_LossRegister and the select, update and delete prefixes for
' it, all as constant strings with no shared state.
Namespace Mem
Public Class Card_LossRegister
    Public Const id As String = "id"
    Public Const MemberID As String = "MemberID"
    Public Const CardCode As String = "CardCode"
    ''' <summary>
    ''' The brackets only let the keyword Date serve as a member name; the column text is Date.
    ''' </summary>
    Public Const [Date] As String = "Date"
    Public Const Remark As String = "Remark"
    Public Const Recorder As String = "Recorder"

    Public Shared Function SelectString() As String
        Return "select * from Mem_Card_LossRegister"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " & colstring & " from Mem_Card_LossRegister"
    End Function

    ''' <summary>
    ''' The prefix ends in "set " so that a column assignment can follow at once.
    ''' </summary>
    Public Shared Function UpdateString() As String
        Return "update Mem_Card_LossRegister set "
    End Function

    Public Shared Function DeleteString() As String
        Return "delete from Mem_Card_LossRegister"
    End Function

    Public Shared Function [ToString]() As String
        Return "Mem_Card_LossRegister"
    End Function
End Class
End Namespace
