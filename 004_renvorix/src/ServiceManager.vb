' Manages Windows services: it installs a service through the native Service Control Manager, and
' uninstalls, starts, stops and looks up services through ServiceController. Install, UnInstall,
' Start and Stop report their outcome as the string "Success" or a message text, turning caught
' exceptions into that text instead of throwing. Each of these four first calls GetService, which
' scans the full service list for an exact name match. Install alone uses native handles: it opens
' the manager, creates the service, sets its description, then closes both handles.
Imports System.Runtime.InteropServices
Imports System.ServiceProcess
Public Class ServiceManager

    ''' <summary>
    ''' Sequential layout mirrors the native description record, whose only member is a pointer to a
    ''' wide string that Install allocates.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure SERVICE_DESCRIPTION
        Dim description As IntPtr
    End Structure

    <DllImport("Advapi32.dll", EntryPoint:="CreateService")> _
    Private Shared Function CreateService( _
    ByVal SC_HANDLE As IntPtr, _
    ByVal lpSvcName As String, ByVal lpDisplayName As String, _
    ByVal dwDesiredAccess As Integer, ByVal dwServiceType As Integer, _
    ByVal dwStartType As Integer, ByVal dwErrorControl As Integer, _
    ByVal lpPathName As String, ByVal lpLoadOrderGroup As String, _
    ByVal lpdwTagId As Integer, ByVal lpDependencies As String, _
    ByVal lpServiceStartName As String, ByVal lpPassword As String) As IntPtr
    End Function

    '打开服务控制管理器
    <DllImport("advapi32.dll")> _
    Public Shared Function OpenSCManager(ByVal lpMachineName As String, _
    ByVal lpSCDB As String, ByVal scParameter As Integer) As IntPtr
    End Function

    '关闭服务控制管理器
    <DllImport("advapi32.dll")> _
    Private Shared Sub CloseServiceHandle(ByVal SCHANDLE As IntPtr)
    End Sub

    '删除已经存在的服务
    <DllImport("advapi32.dll")> _
    Public Shared Function DeleteService(ByVal SVHANDLE As IntPtr) As Integer
    End Function

    ' 使用 ChangeServiceConfig2 设置服务描述文本
    <DllImport("advapi32.dll", CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Public Shared Function ChangeServiceConfig2( _
        ByVal serviceHandle As IntPtr, ByVal infoLevel As UInteger, _
        ByRef serviceDesc As SERVICE_DESCRIPTION) As Boolean
    End Function

    ''安装服务
    Public Function Install(ByVal svcName As String, ByVal svcDispName As String, ByVal svcDescription As String, ByVal svcPath As String) As String
        ' An already registered name ends Install before any native call is made.
        Dim svc As ServiceController = GetService(svcName)
        If svc IsNot Nothing Then
            Return "指定的服务名称已经存在！！"
        End If
        Dim dwStartType As Integer
        Dim dwServiceType As Integer
        Try
            ' &H2 requests only the right to create services; Nothing for both names selects the
            ' local machine and its active database.
            Dim scHandle As IntPtr = OpenSCManager(Nothing, Nothing, &H2)                '打开管理器 
            If scHandle.ToInt32 <> 0 Then                                                               '管理器是否存在 
                Const SERVICE_WIN32_OWN_PROCESS As Integer = &H10            '&H110代表可与桌面交互
                '定义服务类型 
                dwServiceType = SERVICE_WIN32_OWN_PROCESS
                '定义启动类型 
                Const SERVICE_AUTO_START As Integer = &H2

                dwStartType = SERVICE_AUTO_START
                Const SERVICE_ERROR_NORMAL As Integer = &H1
                ' The OR folds to &HF01FF: the standard required rights plus every
                ' service-specific bit from &H1 to &H100.
                Const SERVICE_ALL_ACCESS As Integer = &HF0000 Or &H1 Or &H4 Or &H8 Or _
                         &H2 Or &H10 Or &H20 Or &H40 Or &H80 Or &H100
                Dim dwDesiredAccess As Integer = SERVICE_ALL_ACCESS
                Dim dwErrorControl As Integer = SERVICE_ERROR_NORMAL       '服务不成功将被安装，记录日志: 
                ' Null load order group, dependencies and account name give a service with no
                ' dependencies that runs as LocalSystem.
                Dim scvHandle As IntPtr = CreateService(scHandle, svcName, svcDispName, _
                                                        dwDesiredAccess, dwServiceType, _
                                                        dwStartType, dwErrorControl, _
                                                        svcPath, vbNullString, 0, _
                                                        vbNullString, vbNullString, vbNullString)
                ' On this path only the manager handle is open, so it alone is closed.
                If scvHandle.ToInt32 = 0 Then
                    CloseServiceHandle(scHandle)
                    Return "服务注册失败！"
                End If
                Dim desc As SERVICE_DESCRIPTION
                ' The description is copied into unmanaged UTF-16 memory because the record holds
                ' a raw pointer; it is freed right after the call.
                desc.description = Marshal.StringToHGlobalUni(svcDescription)
                ' Info level 1 selects the description record.
                Dim bRet As Boolean = ChangeServiceConfig2(scvHandle, 1, desc)
                Marshal.FreeHGlobal(desc.description)
                CloseServiceHandle(scvHandle)
                CloseServiceHandle(scHandle)
            Else
                Return "服务管理器不存在！！"
            End If
            Return "Success"
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

    ''卸载服务
    Public Function UnInstall(ByVal svcName As String) As String
        Dim svc As ServiceController
        Try
            svc = GetService(svcName)
            If svc Is Nothing Then
                Return "指定的服务不存在！！"
            End If
            ' A pending stop aborts with a message, a stopped service goes straight to deletion,
            ' and any other state is first sent a stop request.
            Select Case svc.Status
                Case ServiceControllerStatus.StopPending
                    Return "正在等待服务停止，请稍后再执行该操作。"
                Case ServiceControllerStatus.Stopped
                Case Else
                    svc.[Stop]()
            End Select
            ' The controller's own handle is used, so no separate native open is needed to mark
            ' the service for deletion.
            DeleteService(svc.ServiceHandle.DangerousGetHandle)
            Return "Success"
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

    ''判断服务是否存在
    Public Function Exists(ByVal svcName As String) As Boolean
        ' Repeats the GetService scan but reports only whether a match exists.
        Dim services() As ServiceController = ServiceController.GetServices
        Dim svc As ServiceController
        For Each svc In services
            If svc.ServiceName = svcName Then
                Return True
            End If
        Next
        Return False
    End Function

    ''启动服务
    Public Function Start(ByVal svcName As String) As String
        Try
            Dim svc As ServiceController = GetService(svcName)
            If svc Is Nothing Then
                Return "指定的服务不存在！！"
            End If
            ' ServiceController throws if the service cannot be started, and the handler returns
            ' that exception's message.
            svc.Start()
            Return "Success"
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

    ''停止服务
    Public Function [Stop](ByVal svcName As String) As String
        Try
            Dim svc As ServiceController = GetService(svcName)
            If svc Is Nothing Then
                Return "指定的服务不存在！！"
            End If
            ' A service that cannot be stopped throws here as well, and its message becomes the
            ' result.
            svc.Stop()
            Return "Success"
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function

    Public Function GetService(ByVal svcName As String) As ServiceController 'Use it, don't modify
        Dim services() As ServiceController = ServiceController.GetServices
        Dim svc As ServiceController
        ' The first match is returned; Nothing means no service has that name, which every caller
        ' treats as not existing.
        For Each svc In services
            If svc.ServiceName = svcName Then
                Return svc
            End If
        Next
        Return Nothing
    End Function


End Class
