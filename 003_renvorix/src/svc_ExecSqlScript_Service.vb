''' <summary>
''' 服务宿主：Windows 服务控制管理器或 mono-service 运行本服务；命令行参数 /config、/install、/uninstall、/start、/stop
''' </summary>
Public Class svc_ExecSqlScript_Service
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' Runs svc_ExecSqlScript either as a service or, chosen by a case-insensitive first argument,
    ''' opens its settings form or installs, removes, starts or stops it through ServiceManager,
    ''' printing the result. The service's working instance is created in OnStart, so OnStop relies
    ''' on OnStart having run first.
    ''' </summary>
    Dim svc As svc_ExecSqlScript

    Public Sub New()
        ServiceName = "svc_ExecSqlScript"
    End Sub

    Protected Overrides Sub OnStart(ByVal args() As String)
        svc = New svc_ExecSqlScript
        svc.Start()
    End Sub

    Protected Overrides Sub OnStop()
        svc.Stop()
    End Sub

    Shared Sub Main(ByVal args() As String)
        ' This instance only supplies KeyName for the command-line branches; OnStart creates its
        ' own.
        Dim svc As New svc_ExecSqlScript
        Dim sm As New ServiceManager
        ' An unrecognised argument matches no Case, so Main exits without doing anything.
        Select Case If(args.Length = 0, "", LCase(args(0)))
            Case ""
                Run(New svc_ExecSqlScript_Service)
            Case "/config"
                Dim frm As New svc_ExecSqlScript_Config
                frm.Parameter("KeyName") = svc.KeyName
                Application.Run(frm)
            Case "/install"
                Console.WriteLine(sm.Install(svc.KeyName, "数据库脚本执行服务", "每天在设定的时间执行数据库脚本", Application.ExecutablePath))
            Case "/uninstall"
                Console.WriteLine(sm.UnInstall(svc.KeyName))
            Case "/start"
                Console.WriteLine(sm.Start(svc.KeyName))
            Case "/stop"
                Console.WriteLine(sm.Stop(svc.KeyName))
        End Select
    End Sub
End Class
