''' <summary>
''' Form for editing the config file named by the KeyName parameter: the connection, start time and
''' script text. The same file is read by svc_ExecSqlScript. Save writes all three fields back. Exec
''' runs the script at once through a new service instance.
''' </summary>
Public Class svc_ExecSqlScript_Config
    Dim apc As AppConfig

    Private Sub svc_ExecSqlScript_Config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        apc = New AppConfig(Application.StartupPath & "\Config\" & GetParameter("KeyName", PublicMethod.DataTypes.String) & ".xmcfg")
        ConnectionConfigControl1.apc = apc
        ConnectionConfigControl1.Read()
        DateTimePicker1.Value = apc.GetValue("BeginDate", PublicMethod.DataTypes.DateTime)
        TB_ScriptText.Text = apc.GetValue("ScriptText", PublicMethod.DataTypes.String)
    End Sub


    Private Sub B_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Save.Click
        ConnectionConfigControl1.Write()
        ' Saved here, BeginDate is read back by the service only for its hour and minute.
        apc("BeginDate") = DateTimePicker1.Value
        apc("ScriptText") = TB_ScriptText.Text
        apc.Save()
        My.MyDB.MsgBoxSaveSuccess()
    End Sub

    Private Sub B_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Close.Click
        Me.Close()
    End Sub

    Private Sub B_Exec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Exec.Click
        Dim Exesql As New svc_ExecSqlScript
        ' The instance gets the same KeyName, so it reads this form's config file and writes to
        ' the same log. Unsaved edits are not used.
        Exesql.KeyName = GetParameter("KeyName", PublicMethod.DataTypes.String)
        Exesql.StartExec()
        My.MyDB.MsgBox("执行完成，详情请查看操作日志！")
    End Sub
End Class
