Namespace Sta
''' <summary>
''' ProductID and StoreRoomID are Long and go into the command without quotes, so only BeginDate
''' needs its quotes doubled.
''' </summary>
Public Class StockChangedHistory
	'输入产品和仓库,显示所有仓库库存变化历史
	'@ ProductID                                        Long
	'@ StoreRoomID                                      Long
	'@ BeginDate                                        String
	Shared Function Exec(ByVal ProductID As Long, ByVal StoreRoomID As Long, ByVal BeginDate As String) As ReturnResult
		If BeginDate.GetType.Name = "String" Then BeginDate = Replace(BeginDate, "'", "''")
		' For ProductID 12, StoreRoomID 3 and BeginDate X, the text is Sta_StockChangedHistory
		' 12,3,'X'.
		Return My.MyDB.GetDataOption().ExecuteSQL("Sta_StockChangedHistory " & ProductID & "," & StoreRoomID & ",'" & BeginDate & "'")
	End Function
	Shared Function GetExecString(ByVal ProductID As Long, ByVal StoreRoomID As Long, ByVal BeginDate As String) As String
		If BeginDate.GetType.Name = "String" Then BeginDate = Replace(BeginDate, "'", "''")
		Return "Sta_StockChangedHistory " & ProductID & "," & StoreRoomID & ",'" & BeginDate & "'"
	End Function
	''' <summary>
	''' Returns the procedure name alone.
	''' </summary>
	Shared Shadows Function ToString() As String
		Return "Sta_StockChangedHistory"
	End Function
End Class
End Namespace
