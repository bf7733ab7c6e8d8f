Imports System.IO
''' <summary>
''' 公共方法：类型转换与旧文件清理
''' </summary>
Public Class PublicMethod
    ''' <summary>
    ''' TryCast 的目标类型。String 与 Text、Integer 与 Int、DateTime 与 DateAndTime 各为同一种转换。
    ''' </summary>
    Public Enum DataTypes
        ''' <summary>
        ''' Converts loosely typed values, such as database fields, to one of a few types with a
        ''' fallback default. It also deletes dated files older than a number of days to keep. The
        ''' enum pairs are aliases handled by the same Case.
        ''' </summary>
        [String]
        Text
        [Integer]
        Int
        Numeric
        [Boolean]
        DateTime
        DateAndTime
    End Enum

    ''' <summary>
    ''' 把值转换为指定类型。Nothing、DBNull、空文本或无法转换的值返回默认值。
    ''' </summary>
    Public Function [TryCast](ByVal value As Object, ByVal dt As DataTypes, ByVal dv As Object) As Object
        ' This check runs before the Try, so Nothing, DBNull and empty text return dv without
        ' attempting any conversion.
        If value Is Nothing OrElse value Is DBNull.Value OrElse value.ToString = "" Then Return dv
        Try
            Select Case dt
                Case DataTypes.String, DataTypes.Text
                    Return CStr(value)
                Case DataTypes.Integer, DataTypes.Int
                    ' CInt rounds fractional text to the nearest even integer, so "2.5" gives 2.
                    Return CInt(value)
                Case DataTypes.Numeric
                    Return CDec(value)
                Case DataTypes.Boolean
                    Return CBool(value)
                ' Case Else covers DateTime, DateAndTime and any other value of dt.
                Case Else
                    Return CDate(value)
            End Select
        Catch ex As Exception
            ' Any conversion error, such as "abc" as Integer, returns dv instead of throwing.
            Return dv
        End Try
    End Function

    ''' <summary>
    ''' 删除文件夹中以 Prefix 开头、Extension 结尾的文件里，前缀后 DateLength 位日期(yyyyMMdd)早于 KeepDays 天前的文件。
    ''' </summary>
    Public Sub DeleteOldFile(ByVal FolderName As String, ByVal Prefix As String, ByVal Extension As String, ByVal DateLength As Integer, ByVal KeepDays As Integer)
        If Not Directory.Exists(FolderName) Then Return
        For Each fn As String In Directory.GetFiles(FolderName, Prefix & "*" & Extension)
            Dim n As String = Path.GetFileName(fn)
            ' With Prefix "log", DateLength 8 and Extension ".txt", only 15-character names of the
            ' form logyyyyMMdd.txt pass. Longer matches of the wildcard are skipped.
            If n.Length <> Prefix.Length + DateLength + Extension.Length Then Continue For
            Dim d As Date
            ' The parse uses the current culture and ignores names that are not valid dates. With
            ' KeepDays 7, a file dated exactly seven days before today is kept, and older ones are
            ' deleted.
            If Date.TryParseExact(n.Substring(Prefix.Length, DateLength), "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, d) AndAlso d < Today.AddDays(-KeepDays) Then
                File.Delete(fn)
            End If
        Next
    End Sub
End Class
