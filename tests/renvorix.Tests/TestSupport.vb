Imports renvorix.DataOption

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shared helpers: the DSN data option, scratch folders, and answering modal windows.
''' </summary>
Public Module TestSupport
    ''' <summary>The DSN that .ci/run writes into ODBCINI.</summary>
    Public Const DsnName As String = "renvorix"

    Public Function DsnOption() As SuperOption
        Dim dp As New SuperOption
        dp.DatabaseType = SuperOption.DatabaseTypes.DSN
        dp.ConnectionParameter.ServerAddress = DsnName
        Return dp
    End Function

    ''' <summary>Runs SQL through the DSN and fails the test on an error.</summary>
    Public Function Sql(ByVal text As String) As ReturnResult
        Dim r As ReturnResult = DsnOption().ExecuteSQL(text)
        Assert.Equal("Success", r.Message)
        Return r
    End Function

    Public Function ScratchFolder() As String
        Dim d As String = IO.Path.Combine(IO.Path.GetTempPath(), "renvorix-tests", Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>
    ''' Runs action; each modal window it opens is handed, topmost first, to the next step.
    ''' Returns the texts of the message boxes met on the way (their Label1); once the steps
    ''' are spent, a further message box is closed with its first button.
    ''' </summary>
    Public Function Answer(ByVal action As Action, ByVal ParamArray steps() As Action(Of Form)) As List(Of String)
        Dim texts As New List(Of String)
        Dim queue As New Queue(Of Action(Of Form))(steps)
        Dim handled As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               Dim top As Form = Nothing
                               For Each f As Form In Application.OpenForms
                                   If f.Modal AndAlso f.Visible Then top = f
                               Next
                               If top Is Nothing OrElse handled.Contains(top) OrElse (queue.Count = 0 AndAlso top.Name <> "FrmMsgBox") Then Return
                               handled.Add(top)
                               If top.Name = "FrmMsgBox" Then texts.Add(top.Controls.Find("Label1", True)(0).Text)
                               ' Run outside the tick, so the timer still ticks for a window the step opens.
                               Dim stepNow As Action(Of Form) = If(queue.Count > 0, queue.Dequeue(), Click("Button1"))
                               top.BeginInvoke(New MethodInvoker(Sub()
                                                                     stepNow(top)
                                                                     handled.Remove(top)
                                                                 End Sub))
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
        End Try
        Assert.Empty(queue)
        Return texts
    End Function

    ''' <summary>A step that clicks the named button of the window.</summary>
    Public Function Click(ByVal buttonName As String) As Action(Of Form)
        Return Sub(f) CType(f.Controls.Find(buttonName, True)(0), Button).PerformClick()
    End Function
End Module
