' A SOAP client for a web service with two operations, each returning a DataSet: GetConexiones
' takes no arguments and GetConUrl takes a connection id. Each operation has a blocking form that
' calls Invoke and returns the first response part. It also has Async forms that call InvokeAsync
' with a cached callback; the callback wraps the outcome in a typed event-args object and raises
' the matching Completed event. The shadowed Url and UseDefaultCredentials share one flag, which
' lets default credentials follow the URL between local and remote hosts until a caller sets them
' directly.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace iWebParam
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="iWebParamSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class iWebParam
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first GetConexionesAsync call and reused after that; InvokeAsync calls it
        ''' once the request finishes.
        ''' </summary>
        Private GetConexionesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetConUrlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller assigns UseDefaultCredentials, or when the starting URL is not local.
        ''' While false, the Url setter may turn default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The assignment goes through the shadowed Url setter, and the constructor then
            ' decides credentials from the URL held in the settings.
            Me.Url = Global.lanraVan.My.MySettings.Default.lanraVan_com_lorvino_hostmaster_iWebParam
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, the caller never chose
                ' credentials, and the new URL is not local. The base property is written directly
                ' so the flag stays false.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the current value, marks the choice as explicit, so the
                ' Url setter no longer changes it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event GetConexionesCompleted As GetConexionesCompletedEventHandler
        
        Public Event GetConUrlCompleted As GetConUrlCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetConexiones", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConexiones() As System.Data.DataSet
            ' The empty array means the operation sends no parameters. Element 0 of the returned
            ' parts is the DataSet. A SOAP fault surfaces as an exception thrown by Invoke.
            Dim results() As Object = Me.Invoke("GetConexiones", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetConexionesAsync()
            Me.GetConexionesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetConexionesAsync(ByVal userState As Object)
            If (Me.GetConexionesOperationCompleted Is Nothing) Then
                Me.GetConexionesOperationCompleted = AddressOf Me.OnGetConexionesOperationCompleted
            End If
            ' Returns without waiting. The result is delivered only through
            ' GetConexionesCompleted, carrying the userState given here (Nothing from the
            ' one-argument overload).
            Me.InvokeAsync("GetConexiones", New Object(-1) {}, Me.GetConexionesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetConexionesOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome is dropped, including any error.
            If (Not (Me.GetConexionesCompletedEvent) Is Nothing) Then
                ' arg is the completion object built by the base class. Its results, error, cancel
                ' flag and userState are copied into the typed args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConexionesCompleted(Me, New GetConexionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetConUrl", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConUrl(ByVal IdConexion As String) As System.Data.DataSet
            ' IdConexion is sent as the single request parameter, and element 0 of the response is
            ' returned as a DataSet.
            Dim results() As Object = Me.Invoke("GetConUrl", New Object() {IdConexion})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetConUrlAsync(ByVal IdConexion As String)
            Me.GetConUrlAsync(IdConexion, Nothing)
        End Sub
        
        Public Overloads Sub GetConUrlAsync(ByVal IdConexion As String, ByVal userState As Object)
            If (Me.GetConUrlOperationCompleted Is Nothing) Then
                Me.GetConUrlOperationCompleted = AddressOf Me.OnGetConUrlOperationCompleted
            End If
            ' Shares the same cached-callback pattern as GetConexionesAsync; the outcome reaches
            ' callers only through GetConUrlCompleted.
            Me.InvokeAsync("GetConUrl", New Object() {IdConexion}, Me.GetConUrlOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetConUrlOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConUrlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConUrlCompleted(Me, New GetConUrlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Targets the pending call that was started with the same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetConexionesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response parts passed on from the completed call; element 0 holds the DataSet.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Before any result is read, this throws if the call failed or was cancelled. A
                ' failure is wrapped in a TargetInvocationException, and a cancellation raises an
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetConUrlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Reached only after the check above passes, so results came from a successful
                ' call.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature that handlers of GetConUrlCompleted must match; sender is the client instance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetConUrlCompletedEventHandler(ByVal sender As Object, ByVal e As GetConUrlCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetConexionesCompletedEventHandler(ByVal sender As Object, ByVal e As GetConexionesCompletedEventArgs)
    
End Namespace
