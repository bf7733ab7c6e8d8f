' Holds the column names of Oper_WholesaleBillDV and returns select text for it. The columns cover
' the bill header with OrderID, money totals including OtherMoney and DealMoney, payment,
' transport and price modes, Auditing and State, and client contact fields. GatheringMoney,
' KaiPiao and their Un- counterparts close the list. Constants equal their identifiers; the
' methods are Shared.
Namespace Oper
Public Class WholesaleBillDV
		Public Const id As String = "id"
		Public Const BillCode As String = "BillCode"
		Public Const ClientID As String = "ClientID"
		Public Const OrderID As String = "OrderID"
		Public Const StoreRoomID As String = "StoreRoomID"
		Public Const SubCompanyID As String = "SubCompanyID"
		Public Const [Date] As String = "Date"
		Public Const Recorder As String = "Recorder"
		Public Const Remark As String = "Remark"
		Public Const Quantity As String = "Quantity"
		Public Const Money As String = "Money"
		Public Const ActualMoney As String = "ActualMoney"
		''' <summary>
		''' OtherMoney and DealMoney are separate columns from Money and ActualMoney; this class
		''' names them only and does no arithmetic.
		''' </summary>
		Public Const OtherMoney As String = "OtherMoney"
		Public Const DealMoney As String = "DealMoney"
		Public Const Returns As String = "Returns"
		Public Const SalesMan As String = "SalesMan"
		Public Const PaymentMode As String = "PaymentMode"
		Public Const TransportMode As String = "TransportMode"
		Public Const TransportDescription As String = "TransportDescription"
		Public Const Auditing As String = "Auditing"
		Public Const PriceMode As String = "PriceMode"
		Public Const PriorityLevel As String = "PriorityLevel"
		Public Const State As String = "State"
		Public Const DuiZhang As String = "DuiZhang"
		Public Const BillSN As String = "BillSN"
		Public Const ClientName As String = "ClientName"
		Public Const ClientCode As String = "ClientCode"
		Public Const ClientLinkman As String = "ClientLinkman"
		Public Const ClientTel As String = "ClientTel"
		Public Const ClientNameSpell As String = "ClientNameSpell"
		''' <summary>
		''' GatheringMoney and UnGatheringMoney are two columns, as are KaiPiaoMoney and
		''' UnKaiPiaoMoney; nothing here derives one from the other.
		''' </summary>
		Public Const GatheringMoney As String = "GatheringMoney"
		Public Const UnGatheringMoney As String = "UnGatheringMoney"
		Public Const KaiPiao As String = "KaiPiao"
		Public Const KaiPiaoMoney As String = "KaiPiaoMoney"
		Public Const UnKaiPiaoMoney As String = "UnKaiPiaoMoney"
		Public Const StoreRoomName As String = "StoreRoomName"
		Public Const SubCompany As String = "SubCompany"
		Public Const ClientGroupPath As String = "ClientGroupPath"

	Public Overloads Shared Function ToString() As String
		Return "Oper_WholesaleBillDV"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_WholesaleBillDV"
	End Function
	Public Overloads Shared Function SelectString(colstring As String) As String
		' SelectString(BillCode + "," + ClientName) gives "select BillCode,ClientName from
		' Oper_WholesaleBillDV"; colstring is not checked against the names above.
		Return "select " + colstring + " from Oper_WholesaleBillDV"
	End Function
End Class
End Namespace
