Namespace Mem
Public Class UpdateLevel
	''' <summary>
	''' The five numeric arguments are joined unquoted in their default string forms, and the three
	''' text arguments as quoted literals, all in signature order. For example, 1, 2, 3, 10, 0, r, b
	''' and s give Mem_UpdateLevel 1,2,3,10,0,'r','b','s'.
	''' </summary>
	Public Overloads Shared Function Exec(ByVal RecordID As Long, ByVal MemberID As Long, ByVal MemberType As Integer, ByVal DealMoney As Decimal, ByVal hykMoney As Decimal, ByVal Recorder As String, ByVal BillSN As String, ByVal SubCompany As String) As ReturnResult
		If TypeOf Recorder Is String Then Recorder = Replace(Recorder, "'", "''")
If TypeOf BillSN Is String Then BillSN = Replace(BillSN, "'", "''")
' Only Recorder, BillSN and SubCompany need quote doubling, since the numeric parameters cannot
' hold a quote character.
If TypeOf SubCompany Is String Then SubCompany = Replace(SubCompany, "'", "''")
		Return My.MyDB.GetDataOption().ExecuteSQL("Mem_UpdateLevel " & RecordID & "," & MemberID & "," & MemberType & "," & DealMoney & "," & hykMoney & ",'" & Recorder & "','" & BillSN & "','" & SubCompany & "'")
	End Function
	''' <summary>
	''' Must stay in step with Exec, because the returned text is what Exec would pass to
	''' ExecuteSQL.
	''' </summary>
	Public Overloads Shared Function GetExecString(ByVal RecordID As Long, ByVal MemberID As Long, ByVal MemberType As Integer, ByVal DealMoney As Decimal, ByVal hykMoney As Decimal, ByVal Recorder As String, ByVal BillSN As String, ByVal SubCompany As String) As String
		If TypeOf Recorder Is String Then Recorder = Replace(Recorder, "'", "''")
If TypeOf BillSN Is String Then BillSN = Replace(BillSN, "'", "''")
If TypeOf SubCompany Is String Then SubCompany = Replace(SubCompany, "'", "''")
Return "Mem_UpdateLevel " & RecordID & "," & MemberID & "," & MemberType & "," & DealMoney & "," & hykMoney & ",'" & Recorder & "','" & BillSN & "','" & SubCompany & "'"
	End Function

	''' <summary>
	''' Returns only the procedure name, shadowing Object.ToString on the type.
	''' </summary>
	Public Shared Shadows Function ToString() As String
		Return "Mem_UpdateLevel"
	End Function
End Class
End Namespace
