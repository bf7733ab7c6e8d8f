Namespace Sta
	''' <summary>
	''' 统计折扣分类统计
	''' </summary>
	Public Class InDiscountDistinct
		''' <summary>
		''' 执行统计折扣分类统计
		''' </summary>
		''' <param name="WhereString">查询语句</param>
		''' <param name="KeyName">资料主键</param>
		''' <param name="PageIndexStr">页面索引</param>
		''' <param name="PageSizeStr">页面大小</param>
		''' <returns>返回结果类型[ReturnResult]</returns>
		''' <remarks>[统计]统计折扣分类统计</remarks>
		Public Shared Function Exec(ByVal WhereString As String, _
			ByVal KeyName As String, _
			ByVal PageIndexStr As String, _
			ByVal PageSizeStr As String) As ReturnResult

			' Each of the four arguments has its single quotes doubled so it stays one quoted
			' literal. A Nothing argument throws NullReferenceException at GetType.
			If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
			If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
			' Page index and size are strings and go out quoted, such as '1' and '30'.
			If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
			If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
			' With WhereString "Type='r'", KeyName "Id", page "1" and size "30", the command
			' becomes Sta_InDiscountDistinct 'Type=''r''','Id','1','30'.
			Return My.MyDB.GetDataOption.ExecuteSQL("Sta_InDiscountDistinct '" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'")
		End Function

		''' <summary>
		''' 获取执行字符串
		''' </summary>
		''' <param name="WhereString">查询语句</param>
		''' <param name="KeyName">资料主键</param>
		''' <param name="PageIndexStr">页面索引</param>
		''' <param name="PageSizeStr">页面大小</param>
		''' <returns>返回执行字符串</returns>
		''' <remarks>[统计]统计折扣分类统计</remarks>
		Public Shared Function GetExecString(ByVal WhereString As String, _
			ByVal KeyName As String, _
			ByVal PageIndexStr As String, _
			ByVal PageSizeStr As String) As String

			If WhereString.GetType.Name = "String" Then WhereString = Replace(WhereString, "'", "''")
			If KeyName.GetType.Name = "String" Then KeyName = Replace(KeyName, "'", "''")
			If PageIndexStr.GetType.Name = "String" Then PageIndexStr = Replace(PageIndexStr, "'", "''")
			If PageSizeStr.GetType.Name = "String" Then PageSizeStr = Replace(PageSizeStr, "'", "''")
			' Mirrors Exec's command without running it; edit both together.
			Return "Sta_InDiscountDistinct '" & WhereString & "','" & KeyName & "','" & PageIndexStr & "','" & PageSizeStr & "'"
		End Function

		''' <summary>
		''' 程序名称
		''' </summary>
		''' <returns>
		''' <para>返回程序名称</para>
		''' </returns>
		''' <remarks>[统计]统计折扣分类统计</remarks>
		Public Overloads Shared Function ToString() As String
			' Prefix name for both command strings.
			Return "Sta_InDiscountDistinct"
		End Function
	End Class
End Namespace
