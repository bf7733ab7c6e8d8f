' Keeps the column names of Oper_Depository_Adjust, with OldDepository and NewDepository side by
' side, and returns the SQL prefixes for that table.
Namespace Oper
Public Class Depository_Adjust
    Public Const id As String = "id"
    Public Const ProductID As String = "ProductID"
    ''' <summary>
    ''' Date is a Visual Basic keyword, hence the brackets; the column string stays Date.
    ''' </summary>
    Public Const [Date] As String = "Date"
    Public Const OldDepository As String = "OldDepository"
    Public Const NewDepository As String = "NewDepository"
    Public Const SubCompanyID As String = "SubCompanyID"
    Public Const StoreRoomID As String = "StoreRoomID"
    Public Const Recorder As String = "Recorder"
    Public Const Remark As String = "Remark"

    Public Shared Function SelectString() As String
        Return "select * from Oper_Depository_Adjust"
    End Function

    Public Shared Function SelectString(ByVal colstring As String) As String
        ' OldDepository & "," & NewDepository gives "select OldDepository,NewDepository from
        ' Oper_Depository_Adjust".
        Return "select " & colstring & " from Oper_Depository_Adjust"
    End Function

    Public Shared Function UpdateString() As String
        Return "update Oper_Depository_Adjust set "
    End Function

    Public Shared Function DeleteString() As String
        Return "delete from Oper_Depository_Adjust"
    End Function

    Public Shared Function [ToString]() As String
        ' Returns just the table name, for statements these prefixes do not cover.
        Return "Oper_Depository_Adjust"
    End Function
End Class
End Namespace
