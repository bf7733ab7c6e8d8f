Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace WebServices

    ''' <summary>
    ''' CoreService.asmx 的 Web 服务代理。SuperOption 在 WebService 模式下按 WebServiceURL 设置 Url。
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="CoreServiceSoap", [Namespace]:="http://tempuri.org/")> _
    Partial Public Class CoreService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Client proxy for six SOAP document/literal calls to a CoreService endpoint. Each method
        ''' packs its arguments, in parameter order, into an object array and passes the call's name
        ''' to Invoke. Invoke serialises the arguments as children of a wrapper element in the
        ''' tempuri namespace, posts to the inherited Url, and returns the answer's first element
        ''' cast to the declared type. Url must be set before any call. A SOAP Fault from the server
        ''' comes back as a SoapException thrown out of Invoke. The nine EventArgs classes after the
        ''' proxy add no members.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteSQL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ExecuteSQL(ByVal UserKey As String, ByVal SqlText As String, ByVal DatabaseName As String, ByVal CommandTimeout As Short) As ReturnResult
            ' The name must match a method of this class carrying the SoapDocumentMethod
            ' attribute, and the array is matched to that method's parameters by position.
            ' Reordering either one breaks the call.
            Dim results() As Object = Me.Invoke("ExecuteSQL", New Object() {UserKey, SqlText, DatabaseName, CommandTimeout})
            ' results(0) holds the Result element; an empty answer gives Nothing rather than an
            ' exception.
            Return CType(results(0), ReturnResult)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Update", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function Update(ByVal UserKey As String, ByVal ds As DataSet, ByVal Columns As String, ByVal DatabaseName As String, ByVal CommandTimeout As Short) As String
            ' A DataSet is written with its schema and a diffgram, so the server sees each row's
            ' state (Added, Modified, Deleted) and not just its values.
            Dim results() As Object = Me.Invoke("Update", New Object() {UserKey, ds, Columns, DatabaseName, CommandTimeout})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdatebyTransaction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function UpdatebyTransaction(ByVal UserKey As String, ByVal ds As DataSet, ByVal SqlText As String, ByVal DatabaseName As String, ByVal CommandTimeout As Short) As String
            ' Same shape as Update, but SqlText is sent in place of the column list.
            Dim results() As Object = Me.Invoke("UpdatebyTransaction", New Object() {UserKey, ds, SqlText, DatabaseName, CommandTimeout})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdatebyScript", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function UpdatebyScript(ByVal UserKey As String, ByVal ds As DataSet, ByVal SqlText As String, ByVal DatabaseName As String, ByVal CommandTimeout As Short) As String
            ' Sends the same arguments as UpdatebyTransaction, under its own SOAP action.
            Dim results() As Object = Me.Invoke("UpdatebyScript", New Object() {UserKey, ds, SqlText, DatabaseName, CommandTimeout})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteMethod", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ExecuteMethod(ByVal UserKey As String, ByVal SubAssemblyName As String, ByVal ClassName As String, ByVal MethodName As String, ByVal Parameter As String) As ReturnResult
            ' Parameter travels as plain text here; LoadMethod sends a DataTable instead.
            Dim results() As Object = Me.Invoke("ExecuteMethod", New Object() {UserKey, SubAssemblyName, ClassName, MethodName, Parameter})
            Return CType(results(0), ReturnResult)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoadMethod", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function LoadMethod(ByVal UserKey As String, ByVal SubAssemblyName As String, ByVal ClassName As String, ByVal MethodName As String, ByVal Parameter As DataTable) As ReturnResult
            ' XmlSerializer refuses a DataTable with no TableName, so callers must name the table
            ' before passing it.
            Dim results() As Object = Me.Invoke("LoadMethod", New Object() {UserKey, SubAssemblyName, ClassName, MethodName, Parameter})
            Return CType(results(0), ReturnResult)
        End Function
    End Class

    ''' <summary>
    ''' These classes only inherit EventArgs, so a handler receives no call result through them.
    ''' </summary>
    Public Class LoginCompletedEventArgs
        Inherits EventArgs
    End Class
    Public Class LoadMethodCompletedEventArgs
        Inherits EventArgs
    End Class
    Public Class ExecuteMethodCompletedEventArgs
        Inherits EventArgs
    End Class
    Public Class UpdateCompletedEventArgs
        Inherits EventArgs
    End Class
    Public Class UpdatebyTransactionCompletedEventArgs
        Inherits EventArgs
    End Class
    Public Class UpdatebyScriptCompletedEventArgs
        Inherits EventArgs
    End Class
    Public Class ExecuteSQLCompletedEventArgs
        Inherits EventArgs
    End Class
    Public Class UploadFileCompletedEventArgs
        Inherits EventArgs
    End Class
    Public Class DownloadFileCompletedEventArgs
        Inherits EventArgs
    End Class
End Namespace
