' Names the columns of Oper_WholesaleOrderBillDV and builds select text for it. It has State and
' BillState as separate columns, BillType, client contact fields and KindsQuantity, and Money and
' ActualMoney are its only money columns.
Namespace Oper
Public Class WholesaleOrderBillDV
		Public Const id As String = "id"
		Public Const BillCode As String = "BillCode"
		Public Const ClientID As String = "ClientID"
		Public Const SubCompanyID As String = "SubCompanyID"
		Public Const StoreRoomID As String = "StoreRoomID"
		Public Const [Date] As String = "Date"
		Public Const Recorder As String = "Recorder"
		Public Const Remark As String = "Remark"
		Public Const Quantity As String = "Quantity"
		Public Const Money As String = "Money"
		Public Const ActualMoney As String = "ActualMoney"
		''' <summary>
		''' State and BillState are both columns here, so code reading this object must pick the one
		''' it means by name.
		''' </summary>
		Public Const State As String = "State"
		Public Const BillType As String = "BillType"
		Public Const BillSN As String = "BillSN"
		Public Const ClientName As String = "ClientName"
		Public Const ClientCode As String = "ClientCode"
		Public Const ClientLinkman As String = "ClientLinkman"
		Public Const ClientTel As String = "ClientTel"
		Public Const ClientNameSpell As String = "ClientNameSpell"
		Public Const BillState As String = "BillState"
		Public Const SubCompany As String = "SubCompany"
		Public Const StoreRoomName As String = "StoreRoomName"
		Public Const KindsQuantity As String = "KindsQuantity"

	Public Overloads Shared Function ToString() As String
		Return "Oper_WholesaleOrderBillDV"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_WholesaleOrderBillDV"
	End Function
	Public Overloads Shared Function SelectString(colstring As String) As String
		' SelectString(BillCode + "," + BillState) returns "select BillCode,BillState from
		' Oper_WholesaleOrderBillDV"; an empty colstring leaves no column list.
		Return "select " + colstring + " from Oper_WholesaleOrderBillDV"
	End Function
End Class
End Namespace
