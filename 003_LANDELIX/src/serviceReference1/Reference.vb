' Wraps a SOAP web service as a .NET client by inheriting SoapHttpClientProtocol, and defines the
' XML-serializable classes that carry its requests and responses. Each operation on Service has
' three parts. A blocking method passes its arguments to Invoke and casts the first result to the
' response class. Async overloads pass the same arguments to InvokeAsync with a callback field
' that is created once and reused. A private handler turns the completion into the operation's
' Completed event. Callers build a CmpAuthRequest for every operation except ComprobanteDummy, and
' also a CmpDatos for ComprobanteConstatar. Url and UseDefaultCredentials shadow the base
' properties so that credentials switched on implicitly for a local endpoint are switched off
' again when the URL moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace serviceReference1
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding and namespace that every operation below is
    ''' matched against. DebuggerStepThrough makes the debugger step over this class's members
    ''' instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one completion callback per operation. Each stays Nothing until the first async
        ''' call of that operation, then is kept and reused for every later call.
        ''' </summary>
        Private ComprobantesModalidadConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ComprobantesTipoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DocumentosTipoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpcionalesTipoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ComprobanteConstatarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ComprobanteDummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is True once a caller has set UseDefaultCredentials, or when the constructor
        ''' found a non-local URL. While it is False, the Url setter may turn default credentials
        ''' off on its own.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint from the application settings entry. It then decides whether default
        ''' credentials are enabled automatically, based on whether that endpoint counts as local.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.LANDELIX_serviceReference1_Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, credentials are treated as already decided, so the Url
                ' setter never changes them afterwards.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also undo the automatic
        ''' credential choice made in the constructor.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when three things hold: the current URL is
                ' local, the credentials were not set by a caller, and the new URL is not local.
                ' For example, moving from localhost:8080 to a remote host on port 443 clears
                ' them. Moving from one localhost port to another, or any change after a caller
                ' set UseDefaultCredentials, leaves them unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, so the explicit-set flag stays
                    ' False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is assigned only after the check, because the check must read the old
                ' value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property, even to False, marks credentials as chosen by the
        ''' caller. From then on the Url setter no longer touches them.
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
        ''' Each Completed event is raised on the callback path of its operation's async call. If no
        ''' handler is attached when the call finishes, the result is discarded.
        ''' </summary>
        Public Event ComprobantesModalidadConsultarCompleted As ComprobantesModalidadConsultarCompletedEventHandler
        
        Public Event ComprobantesTipoConsultarCompleted As ComprobantesTipoConsultarCompletedEventHandler
        
        Public Event DocumentosTipoConsultarCompleted As DocumentosTipoConsultarCompletedEventHandler
        
        Public Event OpcionalesTipoConsultarCompleted As OpcionalesTipoConsultarCompletedEventHandler
        
        Public Event ComprobanteConstatarCompleted As ComprobanteConstatarCompletedEventHandler
        
        Public Event ComprobanteDummyCompleted As ComprobanteDummyCompletedEventHandler
        
        ''' <summary>
        ''' The attribute supplies the SOAP action and the request and response namespaces. Literal
        ''' use with the wrapped parameter style means the arguments are sent as child elements of
        ''' one wrapper element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobantesModalidadConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobantesModalidadConsultar(ByVal Auth As CmpAuthRequest) As FacModTipoResponse
            ' Invoke serializes Auth as the only parameter and sends the request while the caller
            ' waits. It returns an array whose first element is the deserialized return value. A
            ' SOAP fault or transport failure surfaces as an exception here rather than as a
            ' result.
            Dim results() As Object = Me.Invoke("ComprobantesModalidadConsultar", New Object() {Auth})
            Return CType(results(0),FacModTipoResponse)
        End Function
        
        ''' <summary>
        ''' Starts the call with no user state. A call started this way can only be cancelled by
        ''' passing Nothing to CancelAsync.
        ''' </summary>
        Public Overloads Sub ComprobantesModalidadConsultarAsync(ByVal Auth As CmpAuthRequest)
            Me.ComprobantesModalidadConsultarAsync(Auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState value travels with the call into the completion arguments. It is also the
        ''' key that CancelAsync uses to find this pending call.
        ''' </summary>
        Public Overloads Sub ComprobantesModalidadConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            ' The delegate is created on first use only, so repeated async calls share a single
            ' callback instance.
            If (Me.ComprobantesModalidadConsultarOperationCompleted Is Nothing) Then
                Me.ComprobantesModalidadConsultarOperationCompleted = AddressOf Me.OnComprobantesModalidadConsultarOperationCompleted
            End If
            Me.InvokeAsync("ComprobantesModalidadConsultar", New Object() {Auth}, Me.ComprobantesModalidadConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, whether it succeeded, failed or was cancelled. The
        ''' hidden backing field of the event is Nothing when no handler is attached, and in that
        ''' case the method does nothing.
        ''' </summary>
        Private Sub OnComprobantesModalidadConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.ComprobantesModalidadConsultarCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs as an Object. Its Results,
                ' Error, Cancelled and UserState are copied into the operation-specific event
                ' arguments, so a failure reaches handlers through Error and is not thrown.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobantesModalidadConsultarCompleted(Me, New ComprobantesModalidadConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same blocking, async and completion pattern as the operation above, with the
        ''' same single Auth parameter. The first result is cast to CbteTipoResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobantesTipoConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobantesTipoConsultar(ByVal Auth As CmpAuthRequest) As CbteTipoResponse
            ' The operation name passed to Invoke must match this method's SoapDocumentMethod
            ' mapping, because Invoke looks the method up by that name.
            Dim results() As Object = Me.Invoke("ComprobantesTipoConsultar", New Object() {Auth})
            Return CType(results(0),CbteTipoResponse)
        End Function
        
        Public Overloads Sub ComprobantesTipoConsultarAsync(ByVal Auth As CmpAuthRequest)
            Me.ComprobantesTipoConsultarAsync(Auth, Nothing)
        End Sub
        
        Public Overloads Sub ComprobantesTipoConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            If (Me.ComprobantesTipoConsultarOperationCompleted Is Nothing) Then
                Me.ComprobantesTipoConsultarOperationCompleted = AddressOf Me.OnComprobantesTipoConsultarOperationCompleted
            End If
            Me.InvokeAsync("ComprobantesTipoConsultar", New Object() {Auth}, Me.ComprobantesTipoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnComprobantesTipoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.ComprobantesTipoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobantesTipoConsultarCompleted(Me, New ComprobantesTipoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same pattern again: a single Auth parameter, with the result cast to
        ''' DocTipoResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/DocumentosTipoConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DocumentosTipoConsultar(ByVal Auth As CmpAuthRequest) As DocTipoResponse
            Dim results() As Object = Me.Invoke("DocumentosTipoConsultar", New Object() {Auth})
            Return CType(results(0),DocTipoResponse)
        End Function
        
        Public Overloads Sub DocumentosTipoConsultarAsync(ByVal Auth As CmpAuthRequest)
            Me.DocumentosTipoConsultarAsync(Auth, Nothing)
        End Sub
        
        Public Overloads Sub DocumentosTipoConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            If (Me.DocumentosTipoConsultarOperationCompleted Is Nothing) Then
                Me.DocumentosTipoConsultarOperationCompleted = AddressOf Me.OnDocumentosTipoConsultarOperationCompleted
            End If
            Me.InvokeAsync("DocumentosTipoConsultar", New Object() {Auth}, Me.DocumentosTipoConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Follows the same completion path as the other operations. Event arguments are built only
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnDocumentosTipoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.DocumentosTipoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DocumentosTipoConsultarCompleted(Me, New DocumentosTipoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same pattern again: a single Auth parameter, with the result cast to
        ''' OpcionalTipoResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/OpcionalesTipoConsultar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpcionalesTipoConsultar(ByVal Auth As CmpAuthRequest) As OpcionalTipoResponse
            Dim results() As Object = Me.Invoke("OpcionalesTipoConsultar", New Object() {Auth})
            Return CType(results(0),OpcionalTipoResponse)
        End Function
        
        Public Overloads Sub OpcionalesTipoConsultarAsync(ByVal Auth As CmpAuthRequest)
            Me.OpcionalesTipoConsultarAsync(Auth, Nothing)
        End Sub
        
        Public Overloads Sub OpcionalesTipoConsultarAsync(ByVal Auth As CmpAuthRequest, ByVal userState As Object)
            If (Me.OpcionalesTipoConsultarOperationCompleted Is Nothing) Then
                Me.OpcionalesTipoConsultarOperationCompleted = AddressOf Me.OnOpcionalesTipoConsultarOperationCompleted
            End If
            Me.InvokeAsync("OpcionalesTipoConsultar", New Object() {Auth}, Me.OpcionalesTipoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpcionalesTipoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpcionalesTipoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpcionalesTipoConsultarCompleted(Me, New OpcionalesTipoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here with two parameters. Auth and CmpReq become two child elements
        ''' of the request wrapper, and the result is a CmpResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobanteConstatar", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobanteConstatar(ByVal Auth As CmpAuthRequest, ByVal CmpReq As CmpDatos) As CmpResponse
            ' The array order, Auth first and CmpReq second, must follow the parameter order of
            ' this method, because Invoke pairs array items with parameters by position.
            Dim results() As Object = Me.Invoke("ComprobanteConstatar", New Object() {Auth, CmpReq})
            Return CType(results(0),CmpResponse)
        End Function
        
        Public Overloads Sub ComprobanteConstatarAsync(ByVal Auth As CmpAuthRequest, ByVal CmpReq As CmpDatos)
            Me.ComprobanteConstatarAsync(Auth, CmpReq, Nothing)
        End Sub
        
        Public Overloads Sub ComprobanteConstatarAsync(ByVal Auth As CmpAuthRequest, ByVal CmpReq As CmpDatos, ByVal userState As Object)
            If (Me.ComprobanteConstatarOperationCompleted Is Nothing) Then
                Me.ComprobanteConstatarOperationCompleted = AddressOf Me.OnComprobanteConstatarOperationCompleted
            End If
            ' The async form sends the same two-element array in the same order as the blocking
            ' form.
            Me.InvokeAsync("ComprobanteConstatar", New Object() {Auth, CmpReq}, Me.ComprobanteConstatarOperationCompleted, userState)
        End Sub
        
        Private Sub OnComprobanteConstatarOperationCompleted(ByVal arg As Object)
            If (Not (Me.ComprobanteConstatarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobanteConstatarCompleted(Me, New ComprobanteConstatarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters and no authentication object, so it can be called before any
        ''' CmpAuthRequest exists. The result is a DummyResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://servicios1.afip.gob.ar/wscdc/ComprobanteDummy", RequestNamespace:="http://servicios1.afip.gob.ar/wscdc/", ResponseNamespace:="http://servicios1.afip.gob.ar/wscdc/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComprobanteDummy() As DummyResponse
            ' New Object(-1) {} creates an empty array because the upper bound is -1, which sends
            ' a request wrapper with no child elements.
            Dim results() As Object = Me.Invoke("ComprobanteDummy", New Object(-1) {})
            Return CType(results(0),DummyResponse)
        End Function
        
        Public Overloads Sub ComprobanteDummyAsync()
            Me.ComprobanteDummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends an empty parameter array in the same way as the blocking form.
        ''' </summary>
        Public Overloads Sub ComprobanteDummyAsync(ByVal userState As Object)
            If (Me.ComprobanteDummyOperationCompleted Is Nothing) Then
                Me.ComprobanteDummyOperationCompleted = AddressOf Me.OnComprobanteDummyOperationCompleted
            End If
            Me.InvokeAsync("ComprobanteDummy", New Object(-1) {}, Me.ComprobanteDummyOperationCompleted, userState)
        End Sub
        
        Private Sub OnComprobanteDummyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ComprobanteDummyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComprobanteDummyCompleted(Me, New ComprobanteDummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call that was started with the same userState object. Its
        ''' Completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as a local endpoint. It returns True only when the port is
        ''' 1024 or higher and the host name equals localhost, compared without regard to case.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A URL that is Nothing returns False before any parsing, so an unset endpoint never
            ' counts as local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws on a relative or malformed string. That exception reaches
            ' whoever set Url or built the client.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' The authentication object passed to every operation except ComprobanteDummy. Each property
    ''' is serialized as an element in the service namespace, named after the property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CmpAuthRequest
        
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' As a Long value type, Cuit defaults to 0 and is always written to the request. Token and
        ''' Sign are left out of the XML when they are Nothing.
        ''' </summary>
        Private cuitField As Long
        
        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        Public Property Sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        Public Property Cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The result of ComprobanteDummy, holding three string values read from the response. Any of
    ''' them stays Nothing if its element is absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class DummyResponse
        
        Private appServerField As String
        
        Private dbServerField As String
        
        Private authServerField As String
        
        Public Property AppServer() As String
            Get
                Return Me.appServerField
            End Get
            Set
                Me.appServerField = value
            End Set
        End Property
        
        Public Property DbServer() As String
            Get
                Return Me.dbServerField
            End Get
            Set
                Me.dbServerField = value
            End Set
        End Property
        
        Public Property AuthServer() As String
            Get
                Return Me.authServerField
            End Get
            Set
                Me.authServerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A Code and Msg pair that fills the Observaciones array of CmpResponse. Evt and Err have the
    ''' same shape but remain separate types, so each maps to its own XML type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Obs
        
        Private codeField As Integer
        
        Private msgField As String
        
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Msg() As String
            Get
                Return Me.msgField
            End Get
            Set
                Me.msgField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The result of ComprobanteConstatar. It combines a CmpDatos, a Resultado string, a processing
    ''' string and three message arrays. An array stays Nothing when the response contains no items
    ''' for it, so check for Nothing before looping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CmpResponse
        
        ''' <summary>
        ''' This field uses the same CmpDatos type that ComprobanteConstatar sends as CmpReq.
        ''' </summary>
        Private cmpRespField As CmpDatos
        
        Private resultadoField As String
        
        ''' <summary>
        ''' Observaciones, Events and Errors each hold Code and Msg pairs, in the types Obs, Evt and
        ''' Err.
        ''' </summary>
        Private observacionesField() As Obs
        
        ''' <summary>
        ''' FchProceso is kept as a string, exactly as the response carries it. No date parsing
        ''' happens here.
        ''' </summary>
        Private fchProcesoField As String
        
        Private eventsField() As Evt
        
        Private errorsField() As Err
        
        Public Property CmpResp() As CmpDatos
            Get
                Return Me.cmpRespField
            End Get
            Set
                Me.cmpRespField = value
            End Set
        End Property
        
        Public Property Resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        Public Property Observaciones() As Obs()
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
        
        Public Property FchProceso() As String
            Get
                Return Me.fchProcesoField
            End Get
            Set
                Me.fchProcesoField = value
            End Set
        End Property
        
        Public Property Events() As Evt()
            Get
                Return Me.eventsField
            End Get
            Set
                Me.eventsField = value
            End Set
        End Property
        
        Public Property Errors() As Err()
            Get
                Return Me.errorsField
            End Get
            Set
                Me.errorsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The document data sent as CmpReq to ComprobanteConstatar, and also returned inside
    ''' CmpResponse. The numeric properties default to zero and are always serialized. The string
    ''' properties are omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class CmpDatos
        
        Private cbteModoField As String
        
        Private cuitEmisorField As Long
        
        Private ptoVtaField As Integer
        
        Private cbteTipoField As Integer
        
        Private cbteNroField As Long
        
        ''' <summary>
        ''' CbteFch is a plain string, so its format is whatever the caller supplies. Nothing in
        ''' this class converts or checks it.
        ''' </summary>
        Private cbteFchField As String
        
        ''' <summary>
        ''' ImpTotal is a Double, so amounts are sent as binary floating-point values rather than as
        ''' exact decimals.
        ''' </summary>
        Private impTotalField As Double
        
        Private codAutorizacionField As String
        
        Private docTipoReceptorField As String
        
        Private docNroReceptorField As String
        
        ''' <summary>
        ''' Opcionales is serialized only when it is not Nothing. Each item is an Id and Valor pair.
        ''' </summary>
        Private opcionalesField() As Opcional
        
        Public Property CbteModo() As String
            Get
                Return Me.cbteModoField
            End Get
            Set
                Me.cbteModoField = value
            End Set
        End Property
        
        Public Property CuitEmisor() As Long
            Get
                Return Me.cuitEmisorField
            End Get
            Set
                Me.cuitEmisorField = value
            End Set
        End Property
        
        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
        
        Public Property CbteTipo() As Integer
            Get
                Return Me.cbteTipoField
            End Get
            Set
                Me.cbteTipoField = value
            End Set
        End Property
        
        Public Property CbteNro() As Long
            Get
                Return Me.cbteNroField
            End Get
            Set
                Me.cbteNroField = value
            End Set
        End Property
        
        Public Property CbteFch() As String
            Get
                Return Me.cbteFchField
            End Get
            Set
                Me.cbteFchField = value
            End Set
        End Property
        
        Public Property ImpTotal() As Double
            Get
                Return Me.impTotalField
            End Get
            Set
                Me.impTotalField = value
            End Set
        End Property
        
        Public Property CodAutorizacion() As String
            Get
                Return Me.codAutorizacionField
            End Get
            Set
                Me.codAutorizacionField = value
            End Set
        End Property
        
        Public Property DocTipoReceptor() As String
            Get
                Return Me.docTipoReceptorField
            End Get
            Set
                Me.docTipoReceptorField = value
            End Set
        End Property
        
        Public Property DocNroReceptor() As String
            Get
                Return Me.docNroReceptorField
            End Get
            Set
                Me.docNroReceptorField = value
            End Set
        End Property
        
        Public Property Opcionales() As Opcional()
            Get
                Return Me.opcionalesField
            End Get
            Set
                Me.opcionalesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A string Id and Valor pair carried in the Opcionales array of CmpDatos. Both are left out of
    ''' the XML when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Opcional
        
        Private idField As String
        
        Private valorField As String
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Valor() As String
            Get
                Return Me.valorField
            End Get
            Set
                Me.valorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A Code and Msg pair that fills the Events array of CmpResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Evt
        
        Private codeField As Integer
        
        Private msgField As String
        
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Msg() As String
            Get
                Return Me.msgField
            End Get
            Set
                Me.msgField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A Code and Msg pair that fills the Errors array of CmpResponse. These are entries inside a
    ''' successful response, separate from any exception or SOAP fault raised by Invoke.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://servicios1.afip.gob.ar/wscdc/")>  _
    Public Class Err
        
        Private codeField As Integer
        
        Private msgField As String
        
        Public Property Code() As Integer
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Msg() As String
            Get
                Return Me.msgField
            End Get
            Set
                Me.msgField = value
            End Set
        End Property
    End Class
    
End Namespace
