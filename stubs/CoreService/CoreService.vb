' A stand-in for the CoreService web service server, for tests and trials. It answers the SOAP calls
' of renvorix.WebServices.CoreService and does the work on an ODBC DSN.
' Start: mono CoreService.exe http://127.0.0.1:8731/ [DSN name, default renvorix]

Module CoreServiceHost
    ''' <summary>
    ''' Serves POST requests to /WebServices/CoreService.asmx, running each SOAP call on the ODBC
    ''' DSN named by the second argument, with one thread-pool item per request. The call is chosen
    ''' by the local name of the first element in the SOAP body. A ReturnResult is XML-serialised,
    ''' text is written as is, and any exception becomes a SOAP Fault with status 500. Update writes
    ''' tables one at a time, while UpdatebyTransaction and UpdatebyScript share one transaction.
    ''' ExecuteMethod and LoadMethod load an assembly from the program's folder.
    ''' </summary>
    Const Ns As String = "http://tempuri.org/"
    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private DsnName As String = "renvorix"

    Sub Main(ByVal args() As String)
        If args.Length > 1 Then DsnName = args(1)
        Dim listener As New HttpListener
        listener.Prefixes.Add(args(0))
        listener.Start()
        Console.WriteLine("CoreService stand-in listening on " & args(0))
        Do
            Threading.ThreadPool.QueueUserWorkItem(AddressOf Answer, listener.GetContext())
        Loop
    End Sub

    Private Sub Answer(ByVal state As Object)
        Dim ctx As HttpListenerContext = state
        Try
            If ctx.Request.HttpMethod <> "POST" OrElse Not ctx.Request.Url.AbsolutePath.Equals("/WebServices/CoreService.asmx", StringComparison.OrdinalIgnoreCase) Then
                ctx.Response.StatusCode = 404
                ctx.Response.Close()
                Return
            End If
            Dim body As Byte()
            Try
                Dim doc As New XmlDocument
                doc.Load(ctx.Request.InputStream)
                Dim nm As New XmlNamespaceManager(doc.NameTable)
                nm.AddNamespace("soap", SoapNs)
                Dim c As XmlElement = doc.SelectSingleNode("/soap:Envelope/soap:Body/*", nm)
                Dim result As Object = Invoke(c)
                body = Envelope(Sub(w)
                                    w.WriteStartElement(c.LocalName & "Response", Ns)
                                    If TypeOf result Is ReturnResult Then
                                        Serializer(GetType(ReturnResult), c.LocalName & "Result").Serialize(w, result)
                                    ElseIf result IsNot Nothing Then
                                        w.WriteElementString(c.LocalName & "Result", Ns, result)
                                    End If
                                    w.WriteEndElement()
                                End Sub)
            Catch ex As Exception
                ctx.Response.StatusCode = 500
                body = Envelope(Sub(w)
                                    w.WriteStartElement("soap", "Fault", SoapNs)
                                    w.WriteElementString("faultcode", "soap:Server")
                                    w.WriteElementString("faultstring", ex.Message)
                                    w.WriteEndElement()
                                End Sub)
            End Try
            ctx.Response.ContentType = "text/xml; charset=utf-8"
            ctx.Response.ContentLength64 = body.Length
            ctx.Response.OutputStream.Write(body, 0, body.Length)
            ctx.Response.Close()
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        End Try
    End Sub

    Private Function Envelope(ByVal write As Action(Of XmlWriter)) As Byte()
        Dim ms As New MemoryStream
        Using w As XmlWriter = XmlWriter.Create(ms, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False)})
            w.WriteStartElement("soap", "Envelope", SoapNs)
            w.WriteStartElement("soap", "Body", SoapNs)
            write(w)
            w.WriteEndElement()
            w.WriteEndElement()
        End Using
        Return ms.ToArray()
    End Function

    Private Function Serializer(ByVal type As Type, ByVal name As String) As XmlSerializer
        Return New XmlSerializer(type, New XmlRootAttribute(name) With {.Namespace = Ns})
    End Function

    ''' <summary>The text of the parameter element name, or Nothing when the client left it out.</summary>
    Private Function Text(ByVal c As XmlElement, ByVal name As String) As String
        Dim e As XmlElement = c(name, Ns)
        Return If(e Is Nothing, Nothing, e.InnerText)
    End Function

    Private Function Read(ByVal c As XmlElement, ByVal name As String, ByVal type As Type) As Object
        Dim e As XmlElement = c(name, Ns)
        If e Is Nothing Then Return Nothing
        Return Serializer(type, name).Deserialize(New XmlNodeReader(e))
    End Function

    ''' <summary>Runs the call; the user key is accepted unchecked.</summary>
    Private Function Invoke(ByVal c As XmlElement) As Object
        Dim so As New SuperOption
        so.DatabaseType = SuperOption.DatabaseTypes.DSN
        so.ConnectionParameter.ServerAddress = DsnName
        so.ConnectionParameter.DatabaseName = Text(c, "DatabaseName")
        If Text(c, "CommandTimeout") <> "" Then so.CommandTimeout = Text(c, "CommandTimeout")
        Select Case c.LocalName
            Case "ExecuteSQL"
                Dim r As ReturnResult = so.ExecuteSQL(Text(c, "SqlText"))
                r.DT = Nothing
                Return r
            Case "Update"
                For Each t As DataTable In Read(c, "ds", GetType(DataSet)).Tables
                    Dim r As String = so.Update(t, t.TableName, Text(c, "Columns"))
                    If r <> "Success" Then Return r
                Next
                Return "Success"
            Case "UpdatebyTransaction", "UpdatebyScript"
                Return UpdateInTransaction(so, Read(c, "ds", GetType(DataSet)), Text(c, "SqlText"))
            Case "ExecuteMethod"
                Return CallMethod(Text(c, "SubAssemblyName"), Text(c, "ClassName"), Text(c, "MethodName"), Text(c, "Parameter"))
            Case "LoadMethod"
                Return CallMethod(Text(c, "SubAssemblyName"), Text(c, "ClassName"), Text(c, "MethodName"), Read(c, "Parameter", GetType(DataTable)))
            Case Else
                Throw New NotSupportedException("CoreService has no call " & c.LocalName)
        End Select
    End Function

    ''' <summary>Writes the changes of all tables of ds, then runs SqlText, in one ODBC transaction.</summary>
    Private Function UpdateInTransaction(ByVal so As SuperOption, ByVal ds As DataSet, ByVal SqlText As String) As String
        Dim cn As OdbcConnection = so.GetOdbcConnection()
        Dim tr As OdbcTransaction = Nothing
        Try
            cn.Open()
            tr = cn.BeginTransaction()
            For Each t As DataTable In ds.Tables
                Dim da As New OdbcDataAdapter(New OdbcCommand("Select * From " & t.TableName & " where 1=0", cn, tr))
                Dim cb As New OdbcCommandBuilder(da)
                da.InsertCommand = cb.GetInsertCommand()
                da.UpdateCommand = cb.GetUpdateCommand()
                da.DeleteCommand = cb.GetDeleteCommand()
                da.InsertCommand.Transaction = tr
                da.UpdateCommand.Transaction = tr
                da.DeleteCommand.Transaction = tr
                da.Update(t)
            Next
            If Not SqlText = "" Then
                Dim cmd As New OdbcCommand(SqlText, cn, tr)
                cmd.CommandTimeout = so.CommandTimeout
                cmd.ExecuteNonQuery()
            End If
            tr.Commit()
            Return "Success"
        Catch ex As Exception
            If tr IsNot Nothing Then tr.Rollback()
            Return ex.Message
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>Calls MethodName of a new ClassName from the assembly SubAssemblyName in this program's folder.</summary>
    Private Function CallMethod(ByVal SubAssemblyName As String, ByVal ClassName As String, ByVal MethodName As String, ByVal Parameter As Object) As ReturnResult
        Dim r As New ReturnResult
        Try
            Dim f As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, SubAssemblyName)
            If Not File.Exists(f) Then f &= ".dll"
            Dim o As Object = Activator.CreateInstance(Assembly.LoadFrom(f).GetType(ClassName, True))
            Dim v As Object = CallByName(o, MethodName, CallType.Method, New Object() {Parameter})
            If TypeOf v Is ReturnResult Then Return v
            r.Message = "Success"
            If TypeOf v Is DataTable Then
                r.DT = v
            ElseIf v IsNot Nothing Then
                r.obj = v.ToString()
            End If
        Catch ex As Exception
            r.Message = If(TypeOf ex Is TargetInvocationException AndAlso ex.InnerException IsNot Nothing, ex.InnerException.Message, ex.Message)
        End Try
        Return r
    End Function
End Module
