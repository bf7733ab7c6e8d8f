' Names the columns of Oper_TakeStock_BillDV and returns select text for it. Next to the header
' fields it exposes a Quantity, Money and ActualMoney triple with separate Increasing and
' Decreasing triples, plus Depository and KindsQuantity.
Namespace Oper
Public Class TakeStock_BillDV
		Public Const id As String = "id"
		Public Const BillCode As String = "BillCode"
		Public Const KeyName As String = "KeyName"
		Public Const StoreRoomID As String = "StoreRoomID"
		Public Const SubCompanyID As String = "SubCompanyID"
		Public Const [Date] As String = "Date"
		Public Const Recorder As String = "Recorder"
		Public Const Remark As String = "Remark"
		Public Const Auditing As String = "Auditing"
		Public Const BillSN As String = "BillSN"
		Public Const StoreRoomName As String = "StoreRoomName"
		Public Const SubCompany As String = "SubCompany"
		Public Const Quantity As String = "Quantity"
		Public Const Money As String = "Money"
		Public Const ActualMoney As String = "ActualMoney"
		''' <summary>
		''' The Increasing and Decreasing columns are kept apart from Quantity, Money and
		''' ActualMoney; this class only names them and does not relate their values.
		''' </summary>
		Public Const IncreasingQuantity As String = "IncreasingQuantity"
		Public Const IncreasingMoney As String = "IncreasingMoney"
		Public Const IncreasingActualMoney As String = "IncreasingActualMoney"
		Public Const DecreasingQuantity As String = "DecreasingQuantity"
		Public Const DecreasingMoney As String = "DecreasingMoney"
		Public Const DecreasingActualMoney As String = "DecreasingActualMoney"
		Public Const Depository As String = "Depository"
		Public Const KindsQuantity As String = "KindsQuantity"

	Public Overloads Shared Function ToString() As String
		Return "Oper_TakeStock_BillDV"
	End Function
	Public Overloads Shared Function SelectString() As String
		Return "select * from Oper_TakeStock_BillDV"
	End Function
	''' <summary>
	''' With colstring "BillCode,Auditing" the result is "select BillCode,Auditing from
	''' Oper_TakeStock_BillDV"; the underscore inside the class name stays in the object name.
	''' </summary>
	Public Overloads Shared Function SelectString(colstring As String) As String
		Return "select " + colstring + " from Oper_TakeStock_BillDV"
	End Function
End Class
End Namespace
