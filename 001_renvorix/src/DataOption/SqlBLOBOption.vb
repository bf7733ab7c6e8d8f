Imports System.IO
Namespace DataOption
''' <summary>
''' Copies one binary field of one row between a local file and the database in chunks, raising
''' ProgressChanged as a percentage along the way. Table, field and row come from TableName,
''' BLOBFieldsName and WhereString, which must all be set before either transfer method is called.
''' </summary>
Public Class SqlBLOBOption
    Private t_TableName As String = ""
    Private t_BLOBFieldsName As String = ""
    Private t_CurDataOption As SuperOption = Nothing
    ''' <summary>
    ''' Appended right after the table name, so it must carry its own WHERE keyword. When unset it
    ''' adds nothing, and the first row of the table is used.
    ''' </summary>
    Private t_WhereString As String
    ''' <summary>
    ''' 表名称
    ''' </summary>
    Public Property TableName() As String
        Get
            Return t_TableName
        End Get
        Set(ByVal Value As String)
            t_TableName = Value
        End Set
    End Property
    ''' <summary>
    ''' 字段二进制数据 的字段名称
    ''' </summary>
    Public Property BLOBFieldsName() As String
        Get
            Return t_BLOBFieldsName
        End Get
        Set(ByVal Value As String)
            t_BLOBFieldsName = Value
        End Set
    End Property
    ''' <summary>
    ''' 数据库对象
    ''' </summary>
    Public Property CurDataOption() As SuperOption
        Get
            ' Falls back to the application's main database object on first read, so callers only
            ' set it for a different connection.
            If t_CurDataOption Is Nothing Then
                t_CurDataOption = My.MyDB.MainDataoption
            End If
            Return t_CurDataOption
        End Get
        Set(ByVal Value As SuperOption)
            t_CurDataOption = Value
        End Set
    End Property
    ''' <summary>
    ''' 指定记录的Where条件语句
    ''' </summary>
    Public Property WhereString() As String
        Get
            Return t_WhereString
        End Get
        Set(ByVal Value As String)
            t_WhereString = Value
        End Set
    End Property
    ''' <summary>
    ''' 进度改变
    ''' </summary>
    ''' <param name="Value"></param>
    Public Event ProgressChanged(ByVal Value As Integer)
    ''' <summary>
    ''' 将当前指定的二进制数据字段存入到指定的本地文件
    ''' </summary>
    ''' <param name="DestFileName">保存的目标文件的完整路径</param>
    Public Function BLOBtoFile(ByVal DestFileName As String) As String
        ' Becomes True once the first chunk has been timed, so chunk size is tuned only once per
        ' transfer.
        Dim bIsPerformance As Boolean = False
        Dim oStream As FileStream = Nothing
        Try
            RaiseEvent ProgressChanged(0)
            ' TEXTPTR gives the text pointer that READTEXT needs, and DataLength gives the total
            ' byte count that drives the loop. Only the first returned row is used.
            Dim mRet As ReturnResult = CurDataOption.ExecuteSQL("SELECT Pointer=TEXTPTR([" + BLOBFieldsName + "]),FileLength=DataLength([" + BLOBFieldsName + "]) FROM [" + TableName + "] " + WhereString)
            If mRet.Message <> "Success" Then Return mRet.Message
            ' No matching row returns an error message rather than creating an empty file.
            If mRet.DT.Rows.Count = 0 Then Return "指定的文件不存在！！"
            Dim nFileLength As Long = CLng(mRet.DT.Rows(0).Item("FileLength"))
            Dim Pointer As Byte() = CType(mRet.DT.Rows(0).Item("Pointer"), Byte())
            ' The pointer is sent back inside SQL text, so it is turned into a hex literal.
            Dim strPointer As String = ConvertBytesToHex(Pointer)


            Dim nStart As Long = 0
            Dim nSize As Long = 8192
            ' A BLOB smaller than one chunk is read in a single pass.
            If nSize > nFileLength Then nSize = nFileLength
            Dim BLOBData(CInt(nSize - 1)) As Byte
            bIsPerformance = False
            oStream = New FileStream(DestFileName, FileMode.Create, FileAccess.Write)
            While nStart < nFileLength
                ' The last chunk is shrunk so READTEXT never asks past the end. For example, 20000
                ' bytes with 8192-byte chunks and no tuning reads 8192, 8192, then 3616.
                If nStart + nSize >= nFileLength Then
                    nSize = nFileLength - nStart
                    ReDim BLOBData(CInt(nSize - 1))
                End If
                Dim dStartTime As Date = Now
                Dim mSql As String = "READTEXT " + TableName + ".[" + BLOBFieldsName + "] " + strPointer + " " + CStr(nStart) + " " + CStr(nSize) + " HOLDLOCK"
                mRet = CurDataOption.ExecuteSQL(mSql)
                If mRet.Message <> "Success" Then Throw New Exception(mRet.Message)
                BLOBData = CType(mRet.DT.Rows(0).Item(BLOBFieldsName), Byte())
                ' The first round trip sets the chunk size for the rest: 20480 if it measured 0
                ' ms, 10240 under a second, otherwise 8192.
                If Not bIsPerformance Then
                    Dim ctime As TimeSpan = Now - dStartTime
                    If ctime.TotalMilliseconds < 1000 Then
                        If ctime.TotalMilliseconds = 0 Then
                            nSize = 20480
                        Else
                            nSize = 1024 * 10
                        End If
                    Else
                        nSize = 1024 * 8
                    End If
                    bIsPerformance = True
                End If
                oStream.Write(BLOBData, 0, BLOBData.Length)
                ' The offset advances by the bytes actually returned, not by the requested size.
                nStart += BLOBData.Length
                ' For example, 8192 of 20000 bytes gives 40.96, which CInt rounds to 41.
                RaiseEvent ProgressChanged(CInt(nStart / nFileLength * 100))
                ReDim BLOBData(CInt(nSize - 1))
            End While
            oStream.Close()
            oStream = Nothing
            Return "Success"
        Catch ex As Exception
            ' On failure the partly written file is closed and left on disk, and the error text is
            ' returned instead of "Success".
            If oStream Is Nothing = False Then
                oStream.Close()
                oStream = Nothing
            End If
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' 将 一个本地文件 写入到当前指定的二进制数据字段中
    ''' </summary>
    ''' <param name="SourceFileName">本地文件文件名</param>
    Public Function FileToBLOB(ByVal SourceFileName As String) As String
        Dim oStream As FileStream = Nothing
        Try
            RaiseEvent ProgressChanged(0)
            'initialize the record.
            Dim mRet As ReturnResult = CurDataOption.ExecuteSQL("SET NOCOUNT ON;UPDATE " + TableName + " SET " + BLOBFieldsName + " = 0x0 " + WhereString + ";SELECT Pointer=TEXTPTR(" + BLOBFieldsName + ") FROM " + TableName + " " + WhereString)
            If mRet.Message <> "Success" Then Return mRet.Message
            'the pointer variable is used as a parameter in the updatetext statement.
            Dim Pointer As Byte() = CType(mRet.DT.Rows(0).Item("Pointer"), Byte())
            Dim strPointer As String = ConvertBytesToHex(Pointer)
            'open the source file.
            oStream = New FileStream(SourceFileName, FileMode.Open, FileAccess.Read)
            Dim bytesToWrite As Long = 8192
            ' A source file shorter than one chunk is read in one piece.
            If bytesToWrite > oStream.Length Then bytesToWrite = oStream.Length
            Dim strmReader As New BinaryReader(oStream)
            Dim startingOff As Integer = 0
            Dim Buffer As Byte() = strmReader.ReadBytes(CInt(bytesToWrite))
            Dim bIsPerformance As Boolean = False

            ' UPDATETEXT delete length. The first write replaces the placeholder 0x0 byte. After
            ' that it is set to 0, so each chunk is inserted at the current end without deleting
            ' anything.
            Dim bytesTaken As Integer = 1


            ' ReadBytes returns fewer bytes near the end of the file and an empty array at end of
            ' stream, which ends the loop. An empty file therefore leaves the field as 0x0.
            Do While Buffer.Length > 0
                'update the text.
                Dim dStartTime As Date = Now
                Dim tmpStrData As String = ConvertBytesToHex(Buffer)
                ' Each chunk is sent as an inline hex literal at offset startingOff. WITH LOG
                ' makes the change logged.
                Dim mStrSql As String = "UPDATETEXT " + TableName + "." + BLOBFieldsName + " " + strPointer + " " + CStr(startingOff) + " " + CStr(bytesTaken) + " WITH LOG " + tmpStrData
                mRet = CurDataOption.ExecuteSQL(mStrSql)
                If mRet.Message <> "Success" Then Throw New Exception(mRet.Message)
                ' Same one-time tuning as in BLOBtoFile: the first write's duration picks 20480,
                ' 10240 or 8192 bytes for the following reads.
                If Not bIsPerformance Then
                    Dim ctime As TimeSpan = Now - dStartTime
                    If ctime.TotalMilliseconds < 1000 Then
                        If ctime.TotalMilliseconds = 0 Then
                            bytesToWrite = 20480
                        Else
                            bytesToWrite = 1024 * 10
                        End If
                    Else
                        bytesToWrite = 1024 * 8
                    End If
                    bIsPerformance = True
                End If
                'update the values for starting offset, length 
                'and input stream for the next updatetext operation.
                bytesTaken = 0
                startingOff += Buffer.Length
                ' Progress is measured against the source file length. For example, 10240 of 40960
                ' bytes reports 25.
                RaiseEvent ProgressChanged(CInt(startingOff / oStream.Length * 100))
                ReDim Buffer(CInt(bytesToWrite))
                Buffer = strmReader.ReadBytes(CInt(bytesToWrite))
            Loop
            strmReader.Close()
            oStream.Close()
            Return "Success"
        Catch ex As Exception
            If oStream Is Nothing = False Then
                oStream.Close()
                oStream = Nothing
            End If
            Return ex.Message
        End Try
    End Function
    ''' <summary>
    ''' Builds a T-SQL binary literal from the bytes. For example, bytes 26 and 5 give "0x1a05".
    ''' </summary>
    Private Function ConvertBytesToHex(ByVal b As Byte()) As String
        Dim Result As New System.Text.StringBuilder()

        For i As Integer = 0 To b.Length - 1
            ' x2 keeps leading zeros, so every byte takes exactly two lowercase hex digits.
            Result.AppendFormat("{0:x2}", b(i))
        Next

        Return "0x" + Result.ToString()
    End Function
End Class
End Namespace
