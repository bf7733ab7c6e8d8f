''' <summary>
''' Runs a configured SQL script once a day and logs each outcome to a daily text file. Start loads
''' the start-time setting from the config file named after KeyName and starts a 10-second timer. On
''' each tick, Timer1_Elapsed calls StartExec when the clock's hour and minute match BeginTime and
''' the script has not yet run today. StartExec reloads the config, gets a data connection from it
''' and executes the script text. WriteLog records each result.
''' </summary>
Public Class svc_ExecSqlScript
    Dim t_KeyName As String = ""
    Property KeyName() As String
        Get
            ' An empty name falls back to the class name, so the config and log paths always
            ' contain a name.
            If t_KeyName = "" Then
                t_KeyName = "svc_ExecSqlScript"
            End If
            Return t_KeyName
        End Get
        Set(ByVal value As String)
            t_KeyName = value
        End Set
    End Property

    Dim Timer1 As Timers.Timer
    Dim LastExecTime, BeginTime As Date
    Dim apc As AppConfig
    Dim CurDP As DataOption.SuperOption

    Sub Start()
        WriteLog("服务开始启动" & Now)
        apc = New AppConfig(Application.StartupPath & "\Config\" & KeyName & ".xmcfg")
        ' Seeds LastExecTime with a past day so that the date check lets the first matching minute
        ' run.
        LastExecTime = "2009-12-1"
        BeginTime = apc.GetValue("BeginDate", PublicMethod.DataTypes.DateTime, CDate("2009-1-1 00:00:00"))
        Timer1 = New Timers.Timer(10 * 1000)
        AddHandler Timer1.Elapsed, AddressOf Timer1_Elapsed
        Timer1.Enabled = True
    End Sub
    Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        If Now.ToShortDateString <> LastExecTime.ToShortDateString Then
            ' The timer fires about six times within the matching minute. For BeginTime 02:30, the
            ' tick at 02:30:05 runs the script and sets LastExecTime, so the tick at 02:30:15
            ' fails the date test.
            If BeginTime.Hour = Now.Hour And BeginTime.Minute = Now.Minute Then
                LastExecTime = Now '标记上次执行时间
                StartExec()
            End If
        End If
    End Sub

    Sub [Stop]()
        Timer1.Enabled = False
        Timer1 = Nothing
    End Sub

    Public Sub StartExec()
        Try
            ' The config is read again on every run, so settings saved by the config form apply
            ' without calling Start again.
            apc = New AppConfig(Application.StartupPath & "\Config\" & KeyName & ".xmcfg")
            Dim ccc As New DataOption.ConnectionConfigControl
            ccc.apc = apc
            CurDP = ccc.GetDataOption
            CurDP.CommandTimeout = 0
            Dim ScriptText As String = apc("ScriptText")
            Dim eResult As ReturnResult = CurDP.ExecuteSQL(ScriptText)
            ' Any message other than the exact text "Success" is logged as it stands, as the
            ' failure detail.
            If eResult.Message <> "Success" Then
                WriteLog(Now & "    " & eResult.Message)
            Else
                WriteLog(Now & "  脚本执行成功！")
            End If
        Catch ex As Exception
            WriteLog(ex.Message)
        End Try
    End Sub


    Private Sub WriteLog(ByVal msg As String)
        ' Each day gets its own file, named KeyName plus the date in yyyyMMdd form.
        Dim FilePath As String = Application.StartupPath & "\Log\" & KeyName & Format(Now, "yyyyMMdd") & ".txt"
        If Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(FilePath)) Then
            System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(FilePath))
        End If
        ' Pruning of old log files happens only when the day's file is first created, so at most
        ' once per day per name.
        If Not System.IO.File.Exists(FilePath) Then
            System.IO.File.WriteAllText(FilePath, "创建时间：" & Now & vbCrLf)

            Dim ClearFileHis As New PublicMethod
            ClearFileHis.DeleteOldFile(Application.StartupPath & "\Log\", KeyName, ".txt", 8, 10)
        End If
        System.IO.File.AppendAllText(FilePath, msg & vbCrLf)
    End Sub
End Class
