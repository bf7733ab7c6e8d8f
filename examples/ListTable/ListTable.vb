' Lists the rows of Address_Group in a combo box, reading them through the renvorix.Database
' table class and the application's database object. The first argument names the ODBC DSN.
Module Program
    Sub Main(ByVal args() As String)
        Dim dsn As String = "renvorix"
        If args.Length > 0 Then dsn = args(0)

        renvorix.My.MyDB.MainDataoption = New renvorix.DataOption.SuperOption
        renvorix.My.MyDB.MainDataoption.DatabaseType = renvorix.DataOption.SuperOption.DatabaseTypes.DSN
        renvorix.My.MyDB.MainDataoption.ConnectionParameter.ServerAddress = dsn

        Dim rr As renvorix.ReturnResult = renvorix.My.MyDB.MainDataoption.ExecuteSQL(Group.SelectString())
        If rr.Message <> "Success" Then
            renvorix.My.MyDB.MsgBoxErr(rr.Message)
            Return
        End If

        Dim cbo As New renvorix.ComboBox
        cbo.DropDownStyle = ComboBoxStyle.DropDownList
        cbo.Dock = DockStyle.Top
        cbo.DisplayMember = Group.Name
        cbo.ValueMember = Group.id
        cbo.DataSource = rr.DT

        Dim frm As New renvorix.FrmTemplet
        frm.Text = Group.ToString()
        frm.Size = New Size(400, 240)
        ' The combo box goes in before the title bar is built, so the title bar docks above it.
        frm.Controls.Add(cbo)
        frm.ToolBarVisible = True
        Application.Run(frm)
    End Sub
End Module
