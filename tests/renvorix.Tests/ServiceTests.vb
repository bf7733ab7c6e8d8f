Imports renvorix

''' <summary>P1 the scheduled service, P2 its config window, P3 service control through ServiceManager.</summary>
Public Class ServiceTests
    Implements IDisposable

    ' The service keeps Config\ and Log\ beside the running program, under its own name.
    Private ReadOnly KeyName As String = New svc_ExecSqlScript().KeyName
    Private ReadOnly ConfigFile As String = IO.Path.Combine(Application.StartupPath, "Config", KeyName & ".xmcfg")
    Private ReadOnly LogFolder As String = IO.Path.Combine(Application.StartupPath, "Log")
    ''' <summary>
    ''' Log files are named KeyName, then the date as yyyyMMdd, then .txt. Dispose deletes files by
    ''' the same KeyName prefix.
    ''' </summary>
    Private ReadOnly TodayLog As String = IO.Path.Combine(LogFolder, KeyName & Format(Now, "yyyyMMdd") & ".txt")

    Public Sub New()
        ' svc_runs is recreated for each test so that Runs counts only that test's inserts.
        Sql("drop table if exists svc_runs; create table svc_runs (at timestamp)")
    End Sub

    ''' <summary>
    ''' The config and logs live beside the program, not in a scratch folder, so they are removed
    ''' here to keep them out of the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(ConfigFile)
        If Not IO.Directory.Exists(LogFolder) Then Return
        For Each f As String In IO.Directory.GetFiles(LogFolder, KeyName & "*")
            IO.File.Delete(f)
        Next
    End Sub

    ''' <summary>
    ''' Only the DSN type and server address go through the control. BeginDate supplies the time of
    ''' day at which the service runs the script.
    ''' </summary>
    Private Sub SaveConfig(ByVal BeginDate As Date, ByVal ScriptText As String)
        Dim apc As New AppConfig(ConfigFile)
        Dim ccc As New DataOption.ConnectionConfigControl With {.apc = apc}
        CType(ccc.Controls("CB_DatabaseType"), System.Windows.Forms.ComboBox).SelectedIndex = DataOption.SuperOption.DatabaseTypes.DSN
        ccc.Controls("TB_ServerAddress").Text = DsnName
        ccc.Write()
        apc("BeginDate") = BeginDate
        apc("ScriptText") = ScriptText
        apc.Save()
    End Sub

    Private Function Runs() As Integer
        Return Sql("select count(*) from svc_runs").DT.Rows(0)(0)
    End Function

    <Fact>
    Public Sub ServiceRunsTheScriptAtTheSavedMinuteLogsItAndPrunesOldLogs()
        IO.Directory.CreateDirectory(LogFolder)
        ' Logs dated 11 and 9 days back lie either side of the service's pruning age. Starting the
        ' service deletes the older one and keeps the newer one.
        Dim oldLog As String = IO.Path.Combine(LogFolder, KeyName & Format(Now.AddDays(-11), "yyyyMMdd") & ".txt")
        Dim recentLog As String = IO.Path.Combine(LogFolder, KeyName & Format(Now.AddDays(-9), "yyyyMMdd") & ".txt")
        IO.File.WriteAllText(oldLog, "")
        IO.File.WriteAllText(recentLog, "")
        ' The 10-second timer must meet this minute before it ends.
        Do While Now.Second > 45
            Threading.Thread.Sleep(1000)
        Loop
        SaveConfig(Now, "insert into svc_runs values (now())")

        Dim host As New svc_ExecSqlScript_Service
        ' OnStart and OnStop are protected, so reflection calls them as a service controller
        ' would.
        Dim onStart = GetType(svc_ExecSqlScript_Service).GetMethod("OnStart", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim onStop = GetType(svc_ExecSqlScript_Service).GetMethod("OnStop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' The timer's run creates a control on a pool thread; under Mono that would leave the thread
        ' with a WinForms synchronization context that later web requests of this test process hang on.
        WindowsFormsSynchronizationContext.AutoInstall = False
        onStart.Invoke(host, {New String() {}})
        Assert.Equal("svc_ExecSqlScript", host.ServiceName)
        Assert.False(IO.File.Exists(oldLog))
        Assert.True(IO.File.Exists(recentLog))
        Dim until As Date = Now.AddSeconds(15)
        Do While Runs() = 0 AndAlso Now < until
            Threading.Thread.Sleep(500)
        Loop
        ' The extra 11 s lets at least one more 10-second tick pass. Runs must still be 1, so the
        ' script runs once for the matched minute, not on every tick.
        Threading.Thread.Sleep(11000)
        onStop.Invoke(host, Nothing)
        WindowsFormsSynchronizationContext.AutoInstall = True
        Assert.Equal(1, Runs())
        Assert.Contains("脚本执行成功！", IO.File.ReadAllText(TodayLog))
    End Sub

    <Fact>
    Public Sub ConfigWindowSavesAndRunsTheScriptByHand()
        ' The old date with a time of 03:04 shows that the window displays only the time part of
        ' BeginDate.
        SaveConfig(#1/1/2009 3:04:00 AM#, "")
        Dim saved As New List(Of String)
        Using frm As New svc_ExecSqlScript_Config
            frm.Parameter("KeyName") = KeyName
            frm.Show()
            Assert.Equal(DsnName, frm.Controls.Find("TB_ServerAddress", True)(0).Text)
            Assert.Equal("03:04", CType(frm.Controls.Find("DateTimePicker1", True)(0), DateTimePicker).Value.ToString("HH:mm"))
            frm.Controls.Find("TB_ScriptText", True)(0).Text = "insert into svc_runs values (now())"
            saved.AddRange(Answer(Sub() CType(frm.Controls.Find("B_Save", True)(0), Button).PerformClick(), Click("Button1")))
            ' Exec runs the script at once, whatever the saved time, so one row is inserted and
            ' the log records success.
            saved.AddRange(Answer(Sub() CType(frm.Controls.Find("B_Exec", True)(0), Button).PerformClick(), Click("Button1")))
            Assert.Equal(1, Runs())
            Assert.Contains("脚本执行成功！", IO.File.ReadAllText(TodayLog))

            ' A failing script still ends with the same completion message box. The database error
            ' appears only in the log.
            frm.Controls.Find("TB_ScriptText", True)(0).Text = "insert into no_such_table values (1)"
            saved.AddRange(Answer(Sub() CType(frm.Controls.Find("B_Save", True)(0), Button).PerformClick(), Click("Button1")))
            saved.AddRange(Answer(Sub() CType(frm.Controls.Find("B_Exec", True)(0), Button).PerformClick(), Click("Button1")))
            Assert.Contains("no_such_table", IO.File.ReadAllText(TodayLog))
            CType(frm.Controls.Find("B_Close", True)(0), Button).PerformClick()
            ' B_Close hides the window; it is disposed when the Using block ends.
            Assert.False(frm.Visible)
        End Using
        Assert.Equal({"保存成功！", "执行完成，详情请查看操作日志！", "保存成功！", "执行完成，详情请查看操作日志！"}, saved)
    End Sub

    <Fact>
    Public Sub ServiceControlArgumentsPrintWhatServiceManagerReturns()
        Dim out As New IO.StringWriter
        Dim was As IO.TextWriter = Console.Out
        Console.SetOut(out)
        Try
            ' The switch is matched regardless of case. The expected text comes from calling Stop
            ' and Start directly afterwards, so both pairs of calls must return the same text.
            svc_ExecSqlScript_Service.Main({"/stop"})
            svc_ExecSqlScript_Service.Main({"/START"})
        Finally
            Console.SetOut(was)
        End Try
        Dim sm As New ServiceManager
        ' Carriage returns are removed so the comparison holds whatever line ending Console
        ' writes.
        Assert.Equal(sm.Stop("svc_ExecSqlScript") & vbLf & sm.Start("svc_ExecSqlScript"), out.ToString.Replace(vbCr, "").Trim())
    End Sub
End Class
