' Names the columns of the Mem_Card_LossRegisterDV table or view as constants and builds its
' select statements. ToString and both SelectString overloads repeat the object name and must stay
' in agreement.
Namespace Mem
Public Class Card_LossRegisterDV
#Region " 列名 "
    Public Const id        As String = "id"
    Public Const MemberID  As String = "MemberID"
    Public Const CardCode  As String = "CardCode"
    ''' <summary>
    ''' Bracketed because Date is a keyword.
    ''' </summary>
    Public Const [Date]    As String = "Date"
    Public Const Remark    As String = "Remark"
    Public Const Recorder  As String = "Recorder"
    Public Const Name      As String = "Name"

#End Region

    Public Overloads Shared Function ToString() As String
        Return "Mem_Card_LossRegisterDV"
    End Function

    Public Overloads Shared Function SelectString() As String
        Return "select * from Mem_Card_LossRegisterDV"
    End Function

    ''' <summary>
    ''' For example, CardCode &amp; "," &amp; Name yields "select CardCode,Name from
    ''' Mem_Card_LossRegisterDV".
    ''' </summary>
    Public Overloads Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Mem_Card_LossRegisterDV"
    End Function
End Class
End Namespace
