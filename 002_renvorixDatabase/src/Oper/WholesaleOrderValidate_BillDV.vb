' Names the columns of Oper_WholesaleOrderValidate_BillDV, including FileName, client, store room
' and KindsQuantity, and builds select text for it through Shared methods that only return
' strings.
Namespace Oper
Public Class WholesaleOrderValidate_BillDV
		Public Const id As String = "id"
		Public Const FileName As String = "FileName"
		Public Const [Date] As String = "Date"
		Public Const ClientID As String = "ClientID"
		Public Const SubCompanyID As String = "SubCompanyID"
		Public Const Recorder As String = "Recorder"
		Public Const StoreRoomID As String = "StoreRoomID"
		Public Const ClientName As String = "ClientName"
		Public Const StoreRoomName As String = "StoreRoomName"
		Public Const SubCompany As String = "SubCompany"
		Public Const KindsQuantity As String = "KindsQuantity"

	Public Overloads Shared Function ToString() As String
		Return "Oper_WholesaleOrderValidate_BillDV"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_WholesaleOrderValidate_BillDV"
	End Function
	Public Overloads Shared Function SelectString(colstring As String) As String
		' SelectString(FileName + "," + KindsQuantity) returns "select FileName,KindsQuantity from
		' Oper_WholesaleOrderValidate_BillDV".
		Return "select " + colstring + " from Oper_WholesaleOrderValidate_BillDV"
	End Function
End Class
End Namespace
