Imports System
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' 返回结果
''' </summary>
Public Class ReturnResult
    ''' <summary>
    ''' 返回消息
    ''' </summary>
    Public Property Message() As String

    ''' <summary>
    ''' 返回的数据集
    ''' </summary>
    Public Property DataSet() As DataSet
    ''' <summary>
    ''' 第一个 返回的数据表
    ''' </summary>
    Public Property DT() As DataTable
    ''' <summary>
    ''' 返回的Oject
    ''' </summary>
    Public Property obj() As Object

End Class
