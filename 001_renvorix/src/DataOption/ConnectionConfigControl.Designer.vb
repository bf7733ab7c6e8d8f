Namespace DataOption
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConnectionConfigControl
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.CB_DatabaseType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TB_ServerAddress = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TB_UserName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TB_PassWord = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TB_DatabaseName = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "数据库类型"
        '
        'CB_DatabaseType
        '
        Me.CB_DatabaseType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_DatabaseType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_DatabaseType.Location = New System.Drawing.Point(90, 0)
        Me.CB_DatabaseType.Name = "CB_DatabaseType"
        Me.CB_DatabaseType.Size = New System.Drawing.Size(390, 23)
        Me.CB_DatabaseType.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "服务器地址"
        '
        'TB_ServerAddress
        '
        Me.TB_ServerAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_ServerAddress.Location = New System.Drawing.Point(90, 29)
        Me.TB_ServerAddress.Name = "TB_ServerAddress"
        Me.TB_ServerAddress.Size = New System.Drawing.Size(390, 23)
        Me.TB_ServerAddress.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "用户名"
        '
        'TB_UserName
        '
        Me.TB_UserName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_UserName.Location = New System.Drawing.Point(90, 58)
        Me.TB_UserName.Name = "TB_UserName"
        Me.TB_UserName.Size = New System.Drawing.Size(390, 23)
        Me.TB_UserName.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "密码"
        '
        'TB_PassWord
        '
        Me.TB_PassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TB_PassWord.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_PassWord.Location = New System.Drawing.Point(90, 87)
        Me.TB_PassWord.Name = "TB_PassWord"
        Me.TB_PassWord.Size = New System.Drawing.Size(390, 23)
        Me.TB_PassWord.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "数据库名"
        '
        'TB_DatabaseName
        '
        Me.TB_DatabaseName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_DatabaseName.Location = New System.Drawing.Point(90, 116)
        Me.TB_DatabaseName.Name = "TB_DatabaseName"
        Me.TB_DatabaseName.Size = New System.Drawing.Size(390, 23)
        Me.TB_DatabaseName.TabIndex = 4
        '
        'ConnectionConfigControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CB_DatabaseType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TB_ServerAddress)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TB_UserName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TB_PassWord)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TB_DatabaseName)
        Me.Name = "ConnectionConfigControl"
        Me.Size = New System.Drawing.Size(485, 140)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CB_DatabaseType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TB_ServerAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TB_UserName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TB_PassWord As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TB_DatabaseName As System.Windows.Forms.TextBox
End Class
End Namespace
