Imports System.Data.sqlclient
Namespace Sta
    Public Class ProductOperationData
        ''' <summary>
        ''' ProductID is a Long and needs no quoting, so 42 sends Sta_ProductOperationData 42. The
        ''' result comes back from ExecuteSQL unchanged.
        ''' </summary>
        Public Shared Function Exec(ByVal ProductID As Long) As ReturnResult
            Exec = My.MyDB.GetDataOption.ExecuteSQL("Sta_ProductOperationData " & ProductID & "")
        End Function
        ''' <summary>
        ''' Returns that same text without running it.
        ''' </summary>
        Public Shared Function GetExecString(ByVal ProductID As Long) As String
            GetExecString = "Sta_ProductOperationData " & ProductID & ""
        End Function
        Overloads Shared Function ToString() As String
            ToString = "Sta_ProductOperationData"
        End Function
    End Class
End Namespace
