' Declares the handler signatures for the completion events of asynchronous web service calls, one
' delegate per remote operation. The operations are login, method loading and execution, updates
' (plain, by transaction and by script), SQL execution, and file upload and download. Each handler
' receives the sender and an event-args type named after its operation.
Namespace WebServices

    ''' <summary>
    ''' GeneratedCodeAttribute names System.Web.Services as the generating tool, so generating the
    ''' proxy again can replace manual edits to these declarations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub LoginCompletedEventHandler(ByVal sender As Object, ByVal e As LoginCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub LoadMethodCompletedEventHandler(ByVal sender As Object, ByVal e As LoadMethodCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ExecuteMethodCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteMethodCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub UpdatebyTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As UpdatebyTransactionCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub UpdatebyScriptCompletedEventHandler(ByVal sender As Object, ByVal e As UpdatebyScriptCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub ExecuteSQLCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteSQLCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub UploadFileCompletedEventHandler(ByVal sender As Object, ByVal e As UploadFileCompletedEventArgs)

    ''' <summary>
    ''' Like the others, it takes only a sender and the matching completed-event arguments, so a
    ''' handler must have exactly this two-parameter shape.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Delegate Sub DownloadFileCompletedEventHandler(ByVal sender As Object, ByVal e As DownloadFileCompletedEventArgs)
End Namespace
