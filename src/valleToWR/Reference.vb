' Wraps nine remote SOAP operations behind one client class, valleToWS, whose base
' SoapHttpClientProtocol does the serialization and HTTP transport. Each operation has two forms.
' The blocking function calls Invoke and unpacks element 0 of the returned array. Two Async
' overloads call InvokeAsync with a callback that is cached on first use; the callback turns the
' base class's InvokeCompletedEventArgs into an operation-specific args object and raises the
' matching Completed event. Eight operations return a DataSet and wsSetUsuarios returns an untyped
' Object. The endpoint comes from application settings, and the shadowed Url and
' UseDefaultCredentials properties share one flag: default credentials are switched on for a
' localhost endpoint on a high port and switched off when the endpoint moves away, unless a caller
' chose the setting.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace valleToWR
    
    ''' <summary>
    ''' SOAP client for the valleToWS service. Each operation has a blocking call and an Async pair
    ''' that reports through a Completed event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="valleToWSSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class valleToWS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One cached callback per operation. It is created on the first Async call and reused
        ''' afterwards, and it is what InvokeAsync calls back when the request finishes, routing
        ''' into the matching private completion handler.
        ''' </summary>
        Private GetPCPresentacionesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPRegionalOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPresentacionesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private wsSetUsuariosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private wsGetUsuariosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private wsGetMenuOperationCompleted As System.Threading.SendOrPostCallback
        
        Private wsGetPermisosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private wsGetArticulosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private wsGetExistenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when the credential setting must be left alone. Any write through the shadowed
        ''' UseDefaultCredentials property sets it, and so does the constructor when the configured
        ''' URL is not local. Only the constructor ever sets it to False, so once True, the Url
        ''' setter's automatic reset stays off for the life of the instance.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url rather than MyBase.Url runs the shadowed setter, so the
            ' configured endpoint goes through the same credential rule as any later change.
            Me.Url = Global.lanraVan.My.MySettings.Default.WindowsApplication2_valleToWR_valleToWS
            ' Example: a configured URL whose host is localhost and whose port is 8080 counts as
            ' local, so default credentials are turned on; localhost with the default port 80, or
            ' any other host, takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the property write above, because that setter marks the value as
                ' explicit. Resetting the flag records that the constructor, not a caller, chose
                ' it, so a later move to a remote Url may undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint leaves UseDefaultCredentials at the base default and marks
                ' it explicit, so the Url setter never changes it for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides, so the credential rule in the setter runs only when the
        ''' client is used through a valleToWS-typed reference; through a SoapHttpClientProtocol
        ''' reference the base property is set directly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only when all three hold: the current endpoint is
                ' local, the flag is still False, and the new endpoint is not local. Example:
                ' moving from localhost port 8080 to a remote host turns them off; moving to
                ' localhost port 9000 keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False; going
                    ' through Me.UseDefaultCredentials would mark it as a caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the check, because the check must read the old endpoint from
                ' MyBase.Url before it is replaced.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Every write through this property, True or False, marks the choice as the caller's,
        ''' which stops the Url setter from resetting it later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by OnGetPCPresentacionesOperationCompleted when a GetPCPresentacionesAsync call
        ''' ends, whether it succeeded, failed or was cancelled, but only if a handler is attached
        ''' at that moment.
        ''' </summary>
        Public Event GetPCPresentacionesCompleted As GetPCPresentacionesCompletedEventHandler
        
        Public Event GetPRegionalCompleted As GetPRegionalCompletedEventHandler
        
        Public Event GetPresentacionesCompleted As GetPresentacionesCompletedEventHandler
        
        Public Event wsSetUsuariosCompleted As wsSetUsuariosCompletedEventHandler
        
        Public Event wsGetUsuariosCompleted As wsGetUsuariosCompletedEventHandler
        
        Public Event wsGetMenuCompleted As wsGetMenuCompletedEventHandler
        
        Public Event wsGetPermisosCompleted As wsGetPermisosCompletedEventHandler
        
        Public Event wsGetArticulosCompleted As wsGetArticulosCompletedEventHandler
        
        Public Event wsGetExistenciaCompleted As wsGetExistenciaCompletedEventHandler
        
        ''' <summary>
        ''' Blocks until the response arrives. Invoke finds the operation by the name passed to it
        ''' and serializes the array elements as the parameters of this function, by position. The
        ''' array order and this signature must therefore stay in step. The Async overloads pass the
        ''' same name, so they depend on this function too.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPCPresentaciones", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPCPresentaciones(ByVal IdArticulo As String, ByVal SecurityID As String) As System.Data.DataSet
            ' Element 0 of the returned array is the operation's return value; a fault reported by
            ' the server is thrown from Invoke as a SoapException rather than returned.
            Dim results() As Object = Me.Invoke("GetPCPresentaciones", New Object() {IdArticulo, SecurityID})
            ' CType only casts, so a response with no value gives Nothing rather than an empty
            ' DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetPCPresentacionesAsync(ByVal IdArticulo As String, ByVal SecurityID As String)
            Me.GetPCPresentacionesAsync(IdArticulo, SecurityID, Nothing)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync returns at once. The callback is later run through the asynchronous
        ''' operation created for this call, so when the starting thread has a synchronization
        ''' context, such as a Windows Forms UI thread, the Completed event is raised on that
        ''' thread.
        ''' </summary>
        Public Overloads Sub GetPCPresentacionesAsync(ByVal IdArticulo As String, ByVal SecurityID As String, ByVal userState As Object)
            If (Me.GetPCPresentacionesOperationCompleted Is Nothing) Then
                Me.GetPCPresentacionesOperationCompleted = AddressOf Me.OnGetPCPresentacionesOperationCompleted
            End If
            ' userState travels unchanged into the event args and is also the key CancelAsync uses
            ' to find this request.
            Me.InvokeAsync("GetPCPresentaciones", New Object() {IdArticulo, SecurityID}, Me.GetPCPresentacionesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs built by the base class. The test reads the hidden
        ''' backing field that VB creates for the event, so with no subscriber the result is dropped
        ''' without a cast or allocation.
        ''' </summary>
        Private Sub OnGetPCPresentacionesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPCPresentacionesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the typed args, whose
                ' Result property later reads element 0 of Results.
                RaiseEvent GetPCPresentacionesCompleted(Me, New GetPCPresentacionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IdPresentacion is declared Long, and the serializer writes the boxed value in the array
        ''' according to that declared type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPRegional", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPRegional(ByVal IdPresentacion As Long, ByVal SecurityID As String) As System.Data.DataSet
            ' The boxed Long must stay first and SecurityID second, because each element is
            ' serialized as the parameter at the same position.
            Dim results() As Object = Me.Invoke("GetPRegional", New Object() {IdPresentacion, SecurityID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as userState to the three-argument overload.
        ''' </summary>
        Public Overloads Sub GetPRegionalAsync(ByVal IdPresentacion As Long, ByVal SecurityID As String)
            Me.GetPRegionalAsync(IdPresentacion, SecurityID, Nothing)
        End Sub
        
        Public Overloads Sub GetPRegionalAsync(ByVal IdPresentacion As Long, ByVal SecurityID As String, ByVal userState As Object)
            If (Me.GetPRegionalOperationCompleted Is Nothing) Then
                Me.GetPRegionalOperationCompleted = AddressOf Me.OnGetPRegionalOperationCompleted
            End If
            ' Sends the same two values, in the same order, as GetPRegional, so the blocking and
            ' Async paths build identical requests.
            Me.InvokeAsync("GetPRegional", New Object() {IdPresentacion, SecurityID}, Me.GetPRegionalOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPRegionalOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to GetPRegionalCompleted the completed result is discarded.
            If (Not (Me.GetPRegionalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPRegionalCompleted(Me, New GetPRegionalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Consulta is sent as given; any interpretation of it happens on the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPresentaciones", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPresentaciones(ByVal Consulta As String, ByVal SecurityID As String) As System.Data.DataSet
            ' Consulta goes before SecurityID, matching the declared parameter order.
            Dim results() As Object = Me.Invoke("GetPresentaciones", New Object() {Consulta, SecurityID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetPresentacionesAsync(ByVal Consulta As String, ByVal SecurityID As String)
            Me.GetPresentacionesAsync(Consulta, SecurityID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback field is assigned only while it is Nothing, so repeated calls share one
        ''' delegate instance.
        ''' </summary>
        Public Overloads Sub GetPresentacionesAsync(ByVal Consulta As String, ByVal SecurityID As String, ByVal userState As Object)
            If (Me.GetPresentacionesOperationCompleted Is Nothing) Then
                Me.GetPresentacionesOperationCompleted = AddressOf Me.OnGetPresentacionesOperationCompleted
            End If
            Me.InvokeAsync("GetPresentaciones", New Object() {Consulta, SecurityID}, Me.GetPresentacionesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPresentacionesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPresentacionesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPresentacionesCompleted(Me, New GetPresentacionesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes eight strings and returns Object rather than a DataSet, so the value is whatever
        ''' the serializer produced for the response element, and callers must cast it themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wsSetUsuarios", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wsSetUsuarios(ByVal IdUsuario As String, ByVal Nombre As String, ByVal Clave As String, ByVal eMail As String, ByVal Estado As String, ByVal Perfil As String, ByVal SecurityID As String, ByVal Tipo As String) As Object
            Dim results() As Object = Me.Invoke("wsSetUsuarios", New Object() {IdUsuario, Nombre, Clave, eMail, Estado, Perfil, SecurityID, Tipo})
            ' No cast here, unlike the DataSet operations, so callers receive element 0 as it is,
            ' including Nothing.
            Return results(0)
        End Function
        
        Public Overloads Sub wsSetUsuariosAsync(ByVal IdUsuario As String, ByVal Nombre As String, ByVal Clave As String, ByVal eMail As String, ByVal Estado As String, ByVal Perfil As String, ByVal SecurityID As String, ByVal Tipo As String)
            ' Forwards Nothing as userState to the nine-argument overload.
            Me.wsSetUsuariosAsync(IdUsuario, Nombre, Clave, eMail, Estado, Perfil, SecurityID, Tipo, Nothing)
        End Sub
        
        Public Overloads Sub wsSetUsuariosAsync(ByVal IdUsuario As String, ByVal Nombre As String, ByVal Clave As String, ByVal eMail As String, ByVal Estado As String, ByVal Perfil As String, ByVal SecurityID As String, ByVal Tipo As String, ByVal userState As Object)
            If (Me.wsSetUsuariosOperationCompleted Is Nothing) Then
                Me.wsSetUsuariosOperationCompleted = AddressOf Me.OnwsSetUsuariosOperationCompleted
            End If
            ' Sends the same eight values in the same order as wsSetUsuarios. SecurityID is
            ' seventh and Tipo last, so a reordering must be made in both places.
            Me.InvokeAsync("wsSetUsuarios", New Object() {IdUsuario, Nombre, Clave, eMail, Estado, Perfil, SecurityID, Tipo}, Me.wsSetUsuariosOperationCompleted, userState)
        End Sub
        
        Private Sub OnwsSetUsuariosOperationCompleted(ByVal arg As Object)
            If (Not (Me.wsSetUsuariosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Result of these args is Object, matching the blocking call.
                RaiseEvent wsSetUsuariosCompleted(Me, New wsSetUsuariosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SecurityID comes last here, after IdUsuario and Clave.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wsGetUsuarios", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wsGetUsuarios(ByVal IdUsuario As String, ByVal Clave As String, ByVal SecurityID As String) As System.Data.DataSet
            ' The array order IdUsuario, Clave, SecurityID must match the declaration above.
            Dim results() As Object = Me.Invoke("wsGetUsuarios", New Object() {IdUsuario, Clave, SecurityID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub wsGetUsuariosAsync(ByVal IdUsuario As String, ByVal Clave As String, ByVal SecurityID As String)
            Me.wsGetUsuariosAsync(IdUsuario, Clave, SecurityID, Nothing)
        End Sub
        
        Public Overloads Sub wsGetUsuariosAsync(ByVal IdUsuario As String, ByVal Clave As String, ByVal SecurityID As String, ByVal userState As Object)
            If (Me.wsGetUsuariosOperationCompleted Is Nothing) Then
                Me.wsGetUsuariosOperationCompleted = AddressOf Me.OnwsGetUsuariosOperationCompleted
            End If
            ' The same three values as the blocking call, followed by the callback and the
            ' caller's state.
            Me.InvokeAsync("wsGetUsuarios", New Object() {IdUsuario, Clave, SecurityID}, Me.wsGetUsuariosOperationCompleted, userState)
        End Sub
        
        Private Sub OnwsGetUsuariosOperationCompleted(ByVal arg As Object)
            If (Not (Me.wsGetUsuariosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent wsGetUsuariosCompleted(Me, New wsGetUsuariosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Opcion and IdPadre select the menu data on the server; SecurityID comes last.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wsGetMenu", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wsGetMenu(ByVal Opcion As String, ByVal IdPadre As String, ByVal SecurityID As String) As System.Data.DataSet
            ' Element 0 is cast to DataSet; a non-DataSet value in that position would make the
            ' cast throw.
            Dim results() As Object = Me.Invoke("wsGetMenu", New Object() {Opcion, IdPadre, SecurityID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub wsGetMenuAsync(ByVal Opcion As String, ByVal IdPadre As String, ByVal SecurityID As String)
            Me.wsGetMenuAsync(Opcion, IdPadre, SecurityID, Nothing)
        End Sub
        
        Public Overloads Sub wsGetMenuAsync(ByVal Opcion As String, ByVal IdPadre As String, ByVal SecurityID As String, ByVal userState As Object)
            If (Me.wsGetMenuOperationCompleted Is Nothing) Then
                Me.wsGetMenuOperationCompleted = AddressOf Me.OnwsGetMenuOperationCompleted
            End If
            ' Same argument order as wsGetMenu: Opcion, IdPadre, SecurityID.
            Me.InvokeAsync("wsGetMenu", New Object() {Opcion, IdPadre, SecurityID}, Me.wsGetMenuOperationCompleted, userState)
        End Sub
        
        Private Sub OnwsGetMenuOperationCompleted(ByVal arg As Object)
            If (Not (Me.wsGetMenuCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent wsGetMenuCompleted(Me, New wsGetMenuCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' From here on SecurityID is the first parameter, unlike the earlier operations. Arrays
        ''' follow each function's own order, so copying one between operations can silently swap
        ''' values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wsGetPermisos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wsGetPermisos(ByVal SecurityID As String, ByVal IdUsuario As String, ByVal IdMenu As String, ByVal Especial As String) As System.Data.DataSet
            ' SecurityID first, then IdUsuario, IdMenu and Especial.
            Dim results() As Object = Me.Invoke("wsGetPermisos", New Object() {SecurityID, IdUsuario, IdMenu, Especial})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub wsGetPermisosAsync(ByVal SecurityID As String, ByVal IdUsuario As String, ByVal IdMenu As String, ByVal Especial As String)
            Me.wsGetPermisosAsync(SecurityID, IdUsuario, IdMenu, Especial, Nothing)
        End Sub
        
        Public Overloads Sub wsGetPermisosAsync(ByVal SecurityID As String, ByVal IdUsuario As String, ByVal IdMenu As String, ByVal Especial As String, ByVal userState As Object)
            If (Me.wsGetPermisosOperationCompleted Is Nothing) Then
                Me.wsGetPermisosOperationCompleted = AddressOf Me.OnwsGetPermisosOperationCompleted
            End If
            ' The array must keep the four strings in the blocking call's order.
            Me.InvokeAsync("wsGetPermisos", New Object() {SecurityID, IdUsuario, IdMenu, Especial}, Me.wsGetPermisosOperationCompleted, userState)
        End Sub
        
        Private Sub OnwsGetPermisosOperationCompleted(ByVal arg As Object)
            If (Not (Me.wsGetPermisosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent wsGetPermisosCompleted(Me, New wsGetPermisosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Opcion and Consulta follow SecurityID here, the reverse of GetPresentaciones, where
        ''' SecurityID trails Consulta.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wsGetArticulos", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wsGetArticulos(ByVal SecurityID As String, ByVal Opcion As String, ByVal Consulta As String) As System.Data.DataSet
            ' SecurityID, Opcion, Consulta, in declared order.
            Dim results() As Object = Me.Invoke("wsGetArticulos", New Object() {SecurityID, Opcion, Consulta})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub wsGetArticulosAsync(ByVal SecurityID As String, ByVal Opcion As String, ByVal Consulta As String)
            Me.wsGetArticulosAsync(SecurityID, Opcion, Consulta, Nothing)
        End Sub
        
        Public Overloads Sub wsGetArticulosAsync(ByVal SecurityID As String, ByVal Opcion As String, ByVal Consulta As String, ByVal userState As Object)
            If (Me.wsGetArticulosOperationCompleted Is Nothing) Then
                Me.wsGetArticulosOperationCompleted = AddressOf Me.OnwsGetArticulosOperationCompleted
            End If
            ' Same three values and order as the blocking wsGetArticulos.
            Me.InvokeAsync("wsGetArticulos", New Object() {SecurityID, Opcion, Consulta}, Me.wsGetArticulosOperationCompleted, userState)
        End Sub
        
        Private Sub OnwsGetArticulosOperationCompleted(ByVal arg As Object)
            If (Not (Me.wsGetArticulosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent wsGetArticulosCompleted(Me, New wsGetArticulosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mixes two strings with a Long third parameter; the boxed Long must stay in that
        ''' position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/wsGetExistencia", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function wsGetExistencia(ByVal SecurityID As String, ByVal Opcion As String, ByVal IdPresentacion As Long) As System.Data.DataSet
            ' Example of the positional rule: the Long IdPresentacion is element 2, after
            ' SecurityID and Opcion.
            Dim results() As Object = Me.Invoke("wsGetExistencia", New Object() {SecurityID, Opcion, IdPresentacion})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub wsGetExistenciaAsync(ByVal SecurityID As String, ByVal Opcion As String, ByVal IdPresentacion As Long)
            Me.wsGetExistenciaAsync(SecurityID, Opcion, IdPresentacion, Nothing)
        End Sub
        
        Public Overloads Sub wsGetExistenciaAsync(ByVal SecurityID As String, ByVal Opcion As String, ByVal IdPresentacion As Long, ByVal userState As Object)
            If (Me.wsGetExistenciaOperationCompleted Is Nothing) Then
                Me.wsGetExistenciaOperationCompleted = AddressOf Me.OnwsGetExistenciaOperationCompleted
            End If
            ' Passes the boxed Long in the same third position as the blocking call.
            Me.InvokeAsync("wsGetExistencia", New Object() {SecurityID, Opcion, IdPresentacion}, Me.wsGetExistenciaOperationCompleted, userState)
        End Sub
        
        Private Sub OnwsGetExistenciaOperationCompleted(ByVal arg As Object)
            ' Reads the backing field of wsGetExistenciaCompleted; with no subscriber nothing is
            ' raised.
            If (Not (Me.wsGetExistenciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent wsGetExistenciaCompleted(Me, New wsGetExistenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Passes straight to the base, which cancels the pending call started with an equal
        ''' userState. That call's Completed event then reports Cancelled, and reading its Result
        ''' throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for a URL whose host is the text localhost, compared
        ''' case-insensitively, and whose port is 1024 or above.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A URL that is Nothing returns False before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException,
            ' which reaches the constructor or the Url setter that called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Typed completion args for GetPCPresentaciones. They keep the raw Results array and expose
    ''' element 0 as a DataSet; Error, Cancelled and UserState live in the AsyncCompletedEventArgs
    ''' base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPCPresentacionesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw response array; only element 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, here the client's completion handlers, builds
        ''' these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws before touching results: a TargetInvocationException wrapping Error when
                ' the call failed, or an InvalidOperationException when it was cancelled. Element
                ' 0 is therefore read only after a successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetPRegionalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Declared Partial, so further members can be added in another file of the same namespace.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Holds the array reference passed in by the completion handler.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Reading Result after a failed or cancelled GetPRegional call throws; check Error
                ' and Cancelled first to avoid the exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetPresentacionesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Same guard as the other args, so a handler that reads Result straight away gets
                ' the call's error as an exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class wsSetUsuariosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 uncast, matching the Object return of wsSetUsuarios.
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class wsGetUsuariosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to the DataSet returned by wsGetUsuarios.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class wsGetMenuCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to the DataSet returned by wsGetMenu.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class wsGetPermisosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to the DataSet returned by wsGetPermisos.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class wsGetArticulosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to the DataSet returned by wsGetArticulos.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class wsGetExistenciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to the DataSet returned by wsGetExistencia.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler shape for GetPCPresentacionesCompleted; sender is the valleToWS instance that raised
    ''' the event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetPCPresentacionesCompletedEventHandler(ByVal sender As Object, ByVal e As GetPCPresentacionesCompletedEventArgs)
    
    ''' <summary>
    ''' Handler shape for GetPRegionalCompleted; e carries the DataSet or the error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetPRegionalCompletedEventHandler(ByVal sender As Object, ByVal e As GetPRegionalCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub GetPresentacionesCompletedEventHandler(ByVal sender As Object, ByVal e As GetPresentacionesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub wsGetArticulosCompletedEventHandler(ByVal sender As Object, ByVal e As wsGetArticulosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub wsGetExistenciaCompletedEventHandler(ByVal sender As Object, ByVal e As wsGetExistenciaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub wsGetMenuCompletedEventHandler(ByVal sender As Object, ByVal e As wsGetMenuCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub wsGetPermisosCompletedEventHandler(ByVal sender As Object, ByVal e As wsGetPermisosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub wsGetUsuariosCompletedEventHandler(ByVal sender As Object, ByVal e As wsGetUsuariosCompletedEventArgs)
    
    ''' <summary>
    ''' Handler shape for wsSetUsuariosCompleted, whose args expose an untyped Object Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub wsSetUsuariosCompletedEventHandler(ByVal sender As Object, ByVal e As wsSetUsuariosCompletedEventArgs)
    
End Namespace
