<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class svc_ExecSqlScript_Config
    Inherits FrmTemplet

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ConnectionConfigControl1 = New renvorix.DataOption.ConnectionConfigControl
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.B_Close = New System.Windows.Forms.Button
        Me.B_Save = New System.Windows.Forms.Button
        Me.B_Exec = New System.Windows.Forms.Button
        Me.TB_ScriptText = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ConnectionConfigControl1)
        Me.GroupBox1.Location = New System.Drawing.Point(37, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(584, 159)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "数据库参数"
        '
        'ConnectionConfigControl1
        '
        Me.ConnectionConfigControl1.apc = Nothing
        Me.ConnectionConfigControl1.LineHeight = 6
        Me.ConnectionConfigControl1.Location = New System.Drawing.Point(6, 20)
        Me.ConnectionConfigControl1.MinimumSize = New System.Drawing.Size(485, 0)
        Me.ConnectionConfigControl1.Name = "ConnectionConfigControl1"
        Me.ConnectionConfigControl1.Size = New System.Drawing.Size(572, 124)
        Me.ConnectionConfigControl1.TabIndex = 2
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.DateTimePicker1.CustomFormat = "HH:mm"
        Me.DateTimePicker1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(97, 344)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(69, 23)
        Me.DateTimePicker1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(35, 347)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "执行时间"
        '
        'B_Close
        '
        Me.B_Close.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.B_Close.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.B_Close.Location = New System.Drawing.Point(543, 339)
        Me.B_Close.Name = "B_Close"
        Me.B_Close.Size = New System.Drawing.Size(78, 32)
        Me.B_Close.TabIndex = 7
        Me.B_Close.Text = "关　闭"
        Me.B_Close.UseVisualStyleBackColor = True
        '
        'B_Save
        '
        Me.B_Save.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.B_Save.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.B_Save.Location = New System.Drawing.Point(459, 339)
        Me.B_Save.Name = "B_Save"
        Me.B_Save.Size = New System.Drawing.Size(78, 32)
        Me.B_Save.TabIndex = 6
        Me.B_Save.Text = "保　存"
        Me.B_Save.UseVisualStyleBackColor = True
        '
        'B_Exec
        '
        Me.B_Exec.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.B_Exec.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.B_Exec.Location = New System.Drawing.Point(375, 339)
        Me.B_Exec.Name = "B_Exec"
        Me.B_Exec.Size = New System.Drawing.Size(78, 32)
        Me.B_Exec.TabIndex = 11
        Me.B_Exec.Text = "手工执行"
        Me.B_Exec.UseVisualStyleBackColor = True
        '
        'TB_ScriptText
        '
        Me.TB_ScriptText.AcceptsReturn = True
        Me.TB_ScriptText.Location = New System.Drawing.Point(37, 225)
        Me.TB_ScriptText.Multiline = True
        Me.TB_ScriptText.Name = "TB_ScriptText"
        Me.TB_ScriptText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_ScriptText.Size = New System.Drawing.Size(584, 99)
        Me.TB_ScriptText.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(40, 205)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 17)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "脚本内容"
        '
        'svc_ExecSqlScript_Config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 394)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TB_ScriptText)
        Me.Controls.Add(Me.B_Exec)
        Me.Controls.Add(Me.B_Close)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.B_Save)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "svc_ExecSqlScript_Config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "数据库脚本执行参数设置"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ConnectionConfigControl1 As renvorix.DataOption.ConnectionConfigControl
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents B_Close As System.Windows.Forms.Button
    Friend WithEvents B_Save As System.Windows.Forms.Button
    Friend WithEvents B_Exec As System.Windows.Forms.Button
    Friend WithEvents TB_ScriptText As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
