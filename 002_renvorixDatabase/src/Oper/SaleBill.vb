' Names the columns of Oper_SaleBill, covering totals, client, store room, salesman and bill type,
' and builds select text for it. Unlike most classes in this namespace its name has no DV suffix,
' but its Shared methods work the same way.
Namespace Oper
Public Class SaleBill
		Public Const id As String = "id"
		Public Const Quantity As String = "Quantity"
		Public Const Money As String = "Money"
		Public Const ActualMoney As String = "ActualMoney"
		Public Const DealMoney As String = "DealMoney"
		Public Const BillCode As String = "BillCode"
		Public Const ClientID As String = "ClientID"
		Public Const StoreRoomID As String = "StoreRoomID"
		Public Const [Date] As String = "Date"
		Public Const Recorder As String = "Recorder"
		Public Const Returns As String = "Returns"
		Public Const Remark As String = "Remark"
		Public Const ClientName As String = "ClientName"
		Public Const SubCompany As String = "SubCompany"
		Public Const SubCompanyID As String = "SubCompanyID"
		Public Const StoreRoomName As String = "StoreRoomName"
		Public Const SalesMan As String = "SalesMan"
		Public Const BillType As String = "BillType"

	Public Overloads Shared Function ToString() As String
		Return "Oper_SaleBill"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_SaleBill"
	End Function
	''' <summary>
	''' SelectString(Money + "," + ActualMoney) returns "select Money,ActualMoney from
	''' Oper_SaleBill".
	''' </summary>
	Public Overloads Shared Function SelectString(colstring As String) As String
		Return "select " + colstring + " from Oper_SaleBill"
	End Function
End Class
End Namespace
