' Gives the column names of Oper_StoreRoomDV and the select text for it, built by Shared methods
' that only return strings.
Namespace Oper
Public Class StoreRoomDV
		Public Const id As String = "id"
		Public Const Name As String = "Name"
		Public Const SubCompanyID As String = "SubCompanyID"
		Public Const SortID As String = "SortID"
		Public Const SubCompany As String = "SubCompany"

	Public Overloads Shared Function ToString() As String
		Return "Oper_StoreRoomDV"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_StoreRoomDV"
	End Function
	Public Overloads Shared Function SelectString(colstring As String) As String
		Return "select " + colstring + " from Oper_StoreRoomDV"
	End Function
End Class
End Namespace
