' Column keys for Oper_Depository_AdjustDV, pairing OldDepository and NewDepository for one
' ProductID with store room, sub company and product descriptor columns. ToString returns the
' object name and SelectString builds whole-row or chosen-column queries.
Namespace Oper
Public Class Depository_AdjustDV
    Public Const id As String = "id"
    Public Const ProductID As String = "ProductID"
    Public Const [Date] As String = "Date"
    ''' <summary>
    ''' The old and new values have separate keys, so both can be read from one result row.
    ''' </summary>
    Public Const OldDepository As String = "OldDepository"
    Public Const NewDepository As String = "NewDepository"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"
    Public Const BarCode As String = "BarCode"
    Public Const Name As String = "Name"
    Public Const AnotherName As String = "AnotherName"
    Public Const Author As String = "Author"
    Public Const Subject As String = "Subject"
    Public Const PublishingCompany As String = "PublishingCompany"
    Public Const SizeFormat As String = "SizeFormat"
    Public Const Revision As String = "Revision"
    Public Const NameSpell As String = "NameSpell"
    ''' <summary>
    ''' This class defines GroupPath1 to GroupPath3 but no GroupID keys.
    ''' </summary>
    Public Const GroupPath1 As String = "GroupPath1"
    Public Const GroupPath2 As String = "GroupPath2"
    Public Const GroupPath3 As String = "GroupPath3"
    Public Const KeyColor As String = "KeyColor"
    Public Const StoreRoomName As String = "StoreRoomName"
    Public Const SubCompany As String = "SubCompany"
    ''' <summary>
    ''' Call it on the class; being Shared and Shadows, it hides Object.ToString by name only.
    ''' </summary>
    Public Shared Shadows Function ToString() As String
        Return "Oper_Depository_AdjustDV"
    End Function
    Public Shared Function SelectString() As String
        Return "select * from Oper_Depository_AdjustDV"
    End Function
    ''' <summary>
    ''' For example, "BarCode,OldDepository,NewDepository" gives "select
    ''' BarCode,OldDepository,NewDepository from Oper_Depository_AdjustDV".
    ''' </summary>
    Public Shared Function SelectString(ByVal colstring As String) As String
        Return "select " + colstring + " from Oper_Depository_AdjustDV"
    End Function
End Class
End Namespace
