' Wraps a remote SOAP service behind one client class. Each remote operation gets a blocking call,
' a Begin/End pair and an event-driven Async pair, and all of them pass through the inherited
' Invoke, BeginInvoke or InvokeAsync of SoapHttpClientProtocol with the operation name and an
' object array of arguments. The constructor sets the endpoint in Url, which every call then
' shares along with the inherited timeout and connection settings. For the event-driven style, the
' Async overload creates and caches a completion delegate in a per-operation field, the base class
' calls it when the reply arrives, and it forwards results, error, cancel flag and caller token to
' the matching public event. CancelAsync at the end exposes the base class's cancellation so
' callers can stop a pending Async call by its token.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="ServicioTimbradoWSBinding", [Namespace]:="urn:ws_api")>  _
Public Class ServicioTimbradoWS
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion delegate for consultarCFDIAsync. It stays Nothing until the first call of the
    ''' token-taking overload creates it, and is then reused for every later call on this instance.
    ''' InvokeAsync posts it back through the caller's synchronization context, and it routes to
    ''' OnconsultarCFDIOperationCompleted.
    ''' </summary>
    Private consultarCFDIOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Cached callback that timbrarAsync hands to InvokeAsync. It stays Nothing on instances that
    ''' only use the blocking or Begin/End forms of timbrar.
    ''' </summary>
    Private timbrarOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Callback for timbrar3Async, created on its first use and bound to
    ''' Ontimbrar3OperationCompleted for the lifetime of this client.
    ''' </summary>
    Private timbrar3OperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Holds the delegate through which pending timbrarTFDAsync calls report back; one instance
    ''' serves all concurrent timbrarTFD requests of this client.
    ''' </summary>
    Private timbrarTFDOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Per-operation callback for timbrarConSelloAsync, kept apart from the timbrar one so each
    ''' completion raises only its own event.
    ''' </summary>
    Private timbrarConSelloOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Delegate cache for timbrarJSONAsync; assigned inside the Async overload, never in the
    ''' constructor.
    ''' </summary>
    Private timbrarJSONOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion route for timbrarJSON2Async, pointing at OntimbrarJSON2OperationCompleted once
    ''' set.
    ''' </summary>
    Private timbrarJSON2OperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Same lazy callback slot as the other JSON operations, used by timbrarJSON3Async only.
    ''' </summary>
    Private timbrarJSON3OperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Callback slot filled by timbrarTXTAsync on first use; the blocking timbrarTXT never touches
    ''' it.
    ''' </summary>
    Private timbrarTXTOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Holds the completion handler delegate for the six-argument timbrarTXT2Async calls.
    ''' </summary>
    Private timbrarTXT2OperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Cached SendOrPostCallback for timbrarTXT3Async, reused across all of its pending calls.
    ''' </summary>
    Private timbrarTXT3OperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for cancelarAsync, bound to OncancelarOperationCompleted when first
    ''' needed.
    ''' </summary>
    Private cancelarOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Callback for cancelar2Async, separate from cancelar's so the two cancellation events never
    ''' cross.
    ''' </summary>
    Private cancelar2OperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Slot for the delegate that cancelarPFXAsync passes to InvokeAsync.
    ''' </summary>
    Private cancelarPFXOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Lazily created callback for cancelarPFX2Async, shared by every pending cancelarPFX2 request.
    ''' </summary>
    Private cancelarPFX2OperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion route for consultarEstadoSATAsync into OnconsultarEstadoSATOperationCompleted.
    ''' </summary>
    Private consultarEstadoSATOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Delegate cache for consultarCreditosDisponiblesAsync; Nothing until that operation is first
    ''' called asynchronously.
    ''' </summary>
    Private consultarCreditosDisponiblesOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Callback used by consultarCfdisRelacionadosAsync, created once per client instance.
    ''' </summary>
    Private consultarCfdisRelacionadosOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Holds the completion delegate for consultarAutorizacionesPendientesAsync.
    ''' </summary>
    Private consultarAutorizacionesPendientesOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Callback slot for autorizarCancelacionAsync, pointing at
    ''' OnautorizarCancelacionOperationCompleted once assigned.
    ''' </summary>
    Private autorizarCancelacionOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Delegate through which timbrarRetencionAsync completions reach their handler.
    ''' </summary>
    Private timbrarRetencionOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Cached callback for timbrarRetencionTFDAsync, distinct from timbrarRetencion's.
    ''' </summary>
    Private timbrarRetencionTFDOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Completion delegate for the five-argument timbrarRetencionJSONAsync.
    ''' </summary>
    Private timbrarRetencionJSONOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Callback slot for cancelarRetencionCSDAsync, filled on the first asynchronous call.
    ''' </summary>
    Private cancelarRetencionCSDOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Holds the delegate that routes timbrarSPAsync replies to OntimbrarSPOperationCompleted.
    ''' </summary>
    Private timbrarSPOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Lazily bound completion callback for cancelarSPAsync.
    ''' </summary>
    Private cancelarSPOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Callback for validarAsync; the last per-operation slot, following the same create-once rule
    ''' as the rest.
    ''' </summary>
    Private validarOperationCompleted As System.Threading.SendOrPostCallback
    
    '''<remarks/>
    Public Sub New()
        ' The base constructor must run first, since it sets up the protocol state that Url and
        ' every later Invoke rely on.
        MyBase.New
        ' Every operation in this class posts to this one address. Callers can assign Url after
        ' construction to reach another endpoint, and all later calls on that instance use the new
        ' value.
        Me.Url = "https://app.facturaloplus.com:443/ws/servicio.do"
    End Sub
    
    '''<remarks/>
    Public Event consultarCFDICompleted As consultarCFDICompletedEventHandler
    
    '''<remarks/>
    Public Event timbrarCompleted As timbrarCompletedEventHandler
    
    '''<remarks/>
    Public Event timbrar3Completed As timbrar3CompletedEventHandler
    
    '''<remarks/>
    Public Event timbrarTFDCompleted As timbrarTFDCompletedEventHandler
    
    '''<remarks/>
    Public Event timbrarConSelloCompleted As timbrarConSelloCompletedEventHandler
    
    '''<remarks/>
    Public Event timbrarJSONCompleted As timbrarJSONCompletedEventHandler
    
    '''<remarks/>
    Public Event timbrarJSON2Completed As timbrarJSON2CompletedEventHandler
    
    '''<remarks/>
    Public Event timbrarJSON3Completed As timbrarJSON3CompletedEventHandler
    
    '''<remarks/>
    Public Event timbrarTXTCompleted As timbrarTXTCompletedEventHandler
    
    '''<remarks/>
    Public Event timbrarTXT2Completed As timbrarTXT2CompletedEventHandler
    
    '''<remarks/>
    Public Event timbrarTXT3Completed As timbrarTXT3CompletedEventHandler
    
    '''<remarks/>
    Public Event cancelarCompleted As cancelarCompletedEventHandler
    
    '''<remarks/>
    Public Event cancelar2Completed As cancelar2CompletedEventHandler
    
    '''<remarks/>
    Public Event cancelarPFXCompleted As cancelarPFXCompletedEventHandler
    
    '''<remarks/>
    Public Event cancelarPFX2Completed As cancelarPFX2CompletedEventHandler
    
    '''<remarks/>
    Public Event consultarEstadoSATCompleted As consultarEstadoSATCompletedEventHandler
    
    '''<remarks/>
    Public Event consultarCreditosDisponiblesCompleted As consultarCreditosDisponiblesCompletedEventHandler
    
    '''<remarks/>
    Public Event consultarCfdisRelacionadosCompleted As consultarCfdisRelacionadosCompletedEventHandler
    
    '''<remarks/>
    Public Event consultarAutorizacionesPendientesCompleted As consultarAutorizacionesPendientesCompletedEventHandler
    
    '''<remarks/>
    Public Event autorizarCancelacionCompleted As autorizarCancelacionCompletedEventHandler
    
    '''<remarks/>
    Public Event timbrarRetencionCompleted As timbrarRetencionCompletedEventHandler
    
    '''<remarks/>
    Public Event timbrarRetencionTFDCompleted As timbrarRetencionTFDCompletedEventHandler
    
    '''<remarks/>
    Public Event timbrarRetencionJSONCompleted As timbrarRetencionJSONCompletedEventHandler
    
    '''<remarks/>
    Public Event cancelarRetencionCSDCompleted As cancelarRetencionCSDCompletedEventHandler
    
    '''<remarks/>
    Public Event timbrarSPCompleted As timbrarSPCompletedEventHandler
    
    '''<remarks/>
    Public Event cancelarSPCompleted As cancelarSPCompletedEventHandler
    
    '''<remarks/>
    Public Event validarCompleted As validarCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#consultarCFDI", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function consultarCFDI(ByVal apikey As String, ByVal uuid As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaConsultarCFDI
        ' Invoke finds the operation by this name among this class's methods and reads its
        ' SoapRpcMethod attribute, so the string must match the method name exactly. It maps the
        ' array by position onto the declared parameters, here apikey then uuid. The call blocks
        ' until the reply arrives or the inherited Timeout passes. A SOAP fault surfaces as
        ' SoapException and an HTTP or network failure as WebException; neither is caught here.
        Dim results() As Object = Me.Invoke("consultarCFDI", New Object() {apikey, uuid})
        ' results(0) is the reply part named return by the SoapElement annotation on the
        ' signature. CType only converts the already deserialized object, and a Nothing result
        ' passes through as Nothing rather than failing.
        Return CType(results(0),RespuestaConsultarCFDI)
    End Function
    
    '''<remarks/>
    Public Function BeginconsultarCFDI(ByVal apikey As String, ByVal uuid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same request without blocking and returns the handle the caller must later
        ' give to EndconsultarCFDI. If callback is not Nothing, it runs when the reply is in,
        ' generally on a pool thread rather than the caller's. asyncState is handed back through
        ' the handle's AsyncState.
        Return Me.BeginInvoke("consultarCFDI", New Object() {apikey, uuid}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndconsultarCFDI(ByVal asyncResult As System.IAsyncResult) As RespuestaConsultarCFDI
        ' EndInvoke waits if the call has not finished yet, then either returns the reply parts or
        ' rethrows the request's failure. Errors from a Begin call therefore first appear here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unwraps the reply the same way as the blocking form: element 0, converted to
        ' RespuestaConsultarCFDI.
        Return CType(results(0),RespuestaConsultarCFDI)
    End Function
    
    '''<remarks/>
    Public Overloads Sub consultarCFDIAsync(ByVal apikey As String, ByVal uuid As String)
        ' Passes Nothing as the token, so calls started through this overload all complete with
        ' UserState Nothing and cannot be told apart in the event args.
        Me.consultarCFDIAsync(apikey, uuid, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub consultarCFDIAsync(ByVal apikey As String, ByVal uuid As String, ByVal userState As Object)
        ' The delegate is created only once, keeping a single callback object per instance. The
        ' check is not synchronized, but a race would only build two equal delegates pointing at
        ' the same method.
        If (Me.consultarCFDIOperationCompleted Is Nothing) Then
            ' Binds to this instance's private handler, so the event is raised on the same client
            ' object that started the call.
            Me.consultarCFDIOperationCompleted = AddressOf Me.OnconsultarCFDIOperationCompleted
        End If
        ' Queues the request and returns at once. When it ends, the base class calls the cached
        ' delegate with an InvokeCompletedEventArgs, posted through the synchronization context
        ' that was current here, which in a UI application is the UI thread. userState comes back
        ' unchanged in that args object and is the token CancelAsync takes.
        Me.InvokeAsync("consultarCFDI", New Object() {apikey, uuid}, Me.consultarCFDIOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Takes the base class's completion object as a plain Object because SendOrPostCallback has a
    ''' single Object parameter, and turns it into the typed consultarCFDICompleted event.
    ''' </summary>
    Private Sub OnconsultarCFDIOperationCompleted(ByVal arg As Object)
        ' Not binds looser than Is, so this reads as "the event's backing field is not Nothing".
        ' With no handler attached, the outcome, including any error, is dropped without building
        ' event args.
        If (Not (Me.consultarCFDICompletedEvent) Is Nothing) Then
            ' The cast holds because this private handler is reached only through the delegate
            ' given to InvokeAsync, which passes InvokeCompletedEventArgs.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results is the whole reply array, so the args receive the same parts the blocking
            ' form reads element 0 from. Error carries the exception of a failed request, and
            ' Cancelled reports a call stopped through CancelAsync.
            RaiseEvent consultarCFDICompleted(Me, New consultarCFDICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrar", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrar(ByVal apikey As String, ByVal xmlCFDI As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbrado
        ' Sends apikey and xmlCFDI as the two parts of the timbrar request. xmlCFDI travels as one
        ' string, so the caller supplies the document already serialized and the SOAP writer
        ' escapes its markup as text.
        Dim results() As Object = Me.Invoke("timbrar", New Object() {apikey, xmlCFDI})
        ' Reads the reply as RespuestaTimbrado. timbrar3, timbrarTFD, timbrarConSello and the
        ' timbrarJSON, timbrarTXT and timbrarRetencion families return the same type.
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Function Begintimbrar(ByVal apikey As String, ByVal xmlCFDI As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The handle returned here belongs with Endtimbrar. Given to an End method of a different
        ' reply type, its element 0 would fail that method's cast with InvalidCastException.
        Return Me.BeginInvoke("timbrar", New Object() {apikey, xmlCFDI}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function Endtimbrar(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbrado
        ' Blocks until the timbrar request started by Begintimbrar has finished, then yields its
        ' reply or rethrows its error.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrarAsync(ByVal apikey As String, ByVal xmlCFDI As String)
        ' Uses a Nothing token. Call the three-argument form when the completion handler must know
        ' which document a reply belongs to.
        Me.timbrarAsync(apikey, xmlCFDI, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrarAsync(ByVal apikey As String, ByVal xmlCFDI As String, ByVal userState As Object)
        ' Creates timbrarOperationCompleted lazily; every timbrarAsync call on this instance
        ' shares it.
        If (Me.timbrarOperationCompleted Is Nothing) Then
            Me.timbrarOperationCompleted = AddressOf Me.OntimbrarOperationCompleted
        End If
        ' Several timbrarAsync calls may be pending at once. Each completes through the same
        ' delegate, and only the userState in the event args links a result back to its request.
        Me.InvokeAsync("timbrar", New Object() {apikey, xmlCFDI}, Me.timbrarOperationCompleted, userState)
    End Sub
    
    Private Sub OntimbrarOperationCompleted(ByVal arg As Object)
        ' Handlers attached to timbrarCompleted after the request started still receive it,
        ' because the backing field is read only when the reply comes in.
        If (Not (Me.timbrarCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the reply in timbrarCompletedEventArgs, a type used only by this operation, so
            ' handlers of other events never receive a timbrar result.
            RaiseEvent timbrarCompleted(Me, New timbrarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrar3", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrar3(ByVal apikey As String, ByVal xmlCFDI As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbrado
        ' Uses the same two-part request shape as timbrar under the operation name timbrar3;
        ' within this class only the name sent differs.
        Dim results() As Object = Me.Invoke("timbrar3", New Object() {apikey, xmlCFDI})
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Function Begintimbrar3(ByVal apikey As String, ByVal xmlCFDI As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of timbrar3. A handle from here may go to Endtimbrar3, and its reply type
        ' matches the timbrar one.
        Return Me.BeginInvoke("timbrar3", New Object() {apikey, xmlCFDI}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function Endtimbrar3(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbrado
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrar3Async(ByVal apikey As String, ByVal xmlCFDI As String)
        ' Forwards to the token-taking overload with Nothing, so Ontimbrar3OperationCompleted
        ' receives UserState Nothing.
        Me.timbrar3Async(apikey, xmlCFDI, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrar3Async(ByVal apikey As String, ByVal xmlCFDI As String, ByVal userState As Object)
        If (Me.timbrar3OperationCompleted Is Nothing) Then
            Me.timbrar3OperationCompleted = AddressOf Me.Ontimbrar3OperationCompleted
        End If
        ' Sends through the timbrar3 delegate, so completion raises timbrar3Completed and never
        ' timbrarCompleted.
        Me.InvokeAsync("timbrar3", New Object() {apikey, xmlCFDI}, Me.timbrar3OperationCompleted, userState)
    End Sub
    
    Private Sub Ontimbrar3OperationCompleted(ByVal arg As Object)
        If (Not (Me.timbrar3CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Builds timbrar3CompletedEventArgs from the four completion values without inspecting
            ' them.
            RaiseEvent timbrar3Completed(Me, New timbrar3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrarTFD", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrarTFD(ByVal apikey As String, ByVal xmlCFDI As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbrado
        ' timbrarTFD takes the same apikey and xmlCFDI pair and yields RespuestaTimbrado. Any
        ' difference in what the reply holds is decided by the service, not by this class.
        Dim results() As Object = Me.Invoke("timbrarTFD", New Object() {apikey, xmlCFDI})
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Function BegintimbrarTFD(ByVal apikey As String, ByVal xmlCFDI As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form for timbrarTFD. asyncState comes back only through the returned handle, not
        ' through any event.
        Return Me.BeginInvoke("timbrarTFD", New Object() {apikey, xmlCFDI}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndtimbrarTFD(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbrado
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrarTFDAsync(ByVal apikey As String, ByVal xmlCFDI As String)
        ' Short overload of timbrarTFDAsync; the completion will carry no caller token.
        Me.timbrarTFDAsync(apikey, xmlCFDI, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrarTFDAsync(ByVal apikey As String, ByVal xmlCFDI As String, ByVal userState As Object)
        If (Me.timbrarTFDOperationCompleted Is Nothing) Then
            Me.timbrarTFDOperationCompleted = AddressOf Me.OntimbrarTFDOperationCompleted
        End If
        ' Completion goes to OntimbrarTFDOperationCompleted via timbrarTFDOperationCompleted,
        ' never to timbrar's handler.
        Me.InvokeAsync("timbrarTFD", New Object() {apikey, xmlCFDI}, Me.timbrarTFDOperationCompleted, userState)
    End Sub
    
    Private Sub OntimbrarTFDOperationCompleted(ByVal arg As Object)
        If (Not (Me.timbrarTFDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises timbrarTFDCompleted with the reply array, error, cancel flag and token
            ' exactly as the base class reported them.
            RaiseEvent timbrarTFDCompleted(Me, New timbrarTFDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrarConSello", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrarConSello(ByVal apikey As String, ByVal xmlCFDI As String, ByVal keyPEM As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbrado
        ' Adds keyPEM as a third part after apikey and xmlCFDI. The key text goes into the SOAP
        ' body as an ordinary string parameter, with no processing in this class.
        Dim results() As Object = Me.Invoke("timbrarConSello", New Object() {apikey, xmlCFDI, keyPEM})
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Function BegintimbrarConSello(ByVal apikey As String, ByVal xmlCFDI As String, ByVal keyPEM As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form with the same three parts in the same order; callback and asyncState follow
        ' them and are not sent.
        Return Me.BeginInvoke("timbrarConSello", New Object() {apikey, xmlCFDI, keyPEM}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndtimbrarConSello(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbrado
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Converts element 0 of the finished timbrarConSello reply to RespuestaTimbrado.
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrarConSelloAsync(ByVal apikey As String, ByVal xmlCFDI As String, ByVal keyPEM As String)
        ' Forwards keyPEM unchanged and adds a Nothing token.
        Me.timbrarConSelloAsync(apikey, xmlCFDI, keyPEM, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrarConSelloAsync(ByVal apikey As String, ByVal xmlCFDI As String, ByVal keyPEM As String, ByVal userState As Object)
        If (Me.timbrarConSelloOperationCompleted Is Nothing) Then
            Me.timbrarConSelloOperationCompleted = AddressOf Me.OntimbrarConSelloOperationCompleted
        End If
        ' Queues the three-part timbrarConSello request; the array order here must stay identical
        ' to the blocking form's.
        Me.InvokeAsync("timbrarConSello", New Object() {apikey, xmlCFDI, keyPEM}, Me.timbrarConSelloOperationCompleted, userState)
    End Sub
    
    Private Sub OntimbrarConSelloOperationCompleted(ByVal arg As Object)
        If (Not (Me.timbrarConSelloCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises timbrarConSelloCompleted only when a handler is attached, carrying the token
            ' given at 339.
            RaiseEvent timbrarConSelloCompleted(Me, New timbrarConSelloCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrarJSON", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrarJSON(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbrado
        ' Sends four parts in this order: apikey, jsonB64, keyPEM, cerPEM. keyPEM and cerPEM are
        ' both String, so swapping them compiles but sends each value in the other's slot.
        Dim results() As Object = Me.Invoke("timbrarJSON", New Object() {apikey, jsonB64, keyPEM, cerPEM})
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Function BegintimbrarJSON(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of timbrarJSON. The four content parts precede callback and asyncState, which
        ' stay on the client.
        Return Me.BeginInvoke("timbrarJSON", New Object() {apikey, jsonB64, keyPEM, cerPEM}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndtimbrarJSON(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbrado
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Reply of timbrarJSON, read as RespuestaTimbrado like the XML-taking operations.
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrarJSONAsync(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String)
        ' Nothing-token overload for timbrarJSONAsync.
        Me.timbrarJSONAsync(apikey, jsonB64, keyPEM, cerPEM, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrarJSONAsync(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal userState As Object)
        If (Me.timbrarJSONOperationCompleted Is Nothing) Then
            Me.timbrarJSONOperationCompleted = AddressOf Me.OntimbrarJSONOperationCompleted
        End If
        ' Hands the four-part array and the timbrarJSON delegate to InvokeAsync; the reply later
        ' arrives as timbrarJSONCompleted.
        Me.InvokeAsync("timbrarJSON", New Object() {apikey, jsonB64, keyPEM, cerPEM}, Me.timbrarJSONOperationCompleted, userState)
    End Sub
    
    Private Sub OntimbrarJSONOperationCompleted(ByVal arg As Object)
        If (Not (Me.timbrarJSONCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Passes invokeArgs.UserState on, which is the token from 377 or Nothing from 369.
            RaiseEvent timbrarJSONCompleted(Me, New timbrarJSONCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrarJSON2", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrarJSON2(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal plantilla As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbrado
        ' Same parts as timbrarJSON, plus plantilla as a fifth at the end. Invoke maps the array
        ' by position, so reordering it would send plantilla under cerPEM's name.
        Dim results() As Object = Me.Invoke("timbrarJSON2", New Object() {apikey, jsonB64, keyPEM, cerPEM, plantilla})
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Function BegintimbrarJSON2(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal plantilla As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form carrying the five parts; plantilla sits just before callback.
        Return Me.BeginInvoke("timbrarJSON2", New Object() {apikey, jsonB64, keyPEM, cerPEM, plantilla}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndtimbrarJSON2(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbrado
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Reads the timbrarJSON2 reply as RespuestaTimbrado.
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrarJSON2Async(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal plantilla As String)
        ' Fills userState with Nothing and keeps the other five arguments in order.
        Me.timbrarJSON2Async(apikey, jsonB64, keyPEM, cerPEM, plantilla, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrarJSON2Async(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal plantilla As String, ByVal userState As Object)
        If (Me.timbrarJSON2OperationCompleted Is Nothing) Then
            Me.timbrarJSON2OperationCompleted = AddressOf Me.OntimbrarJSON2OperationCompleted
        End If
        ' Uses the timbrarJSON2-specific delegate, so this completion never raises
        ' timbrarJSONCompleted.
        Me.InvokeAsync("timbrarJSON2", New Object() {apikey, jsonB64, keyPEM, cerPEM, plantilla}, Me.timbrarJSON2OperationCompleted, userState)
    End Sub
    
    Private Sub OntimbrarJSON2OperationCompleted(ByVal arg As Object)
        If (Not (Me.timbrarJSON2CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion in timbrarJSON2CompletedEventArgs for timbrarJSON2Completed
            ' handlers.
            RaiseEvent timbrarJSON2Completed(Me, New timbrarJSON2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrarJSON3", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrarJSON3(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbrado
        ' Signature identical to timbrarJSON's. Within this class the two differ only in the
        ' operation name sent.
        Dim results() As Object = Me.Invoke("timbrarJSON3", New Object() {apikey, jsonB64, keyPEM, cerPEM})
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Function BegintimbrarJSON3(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of timbrarJSON3 with the four parts apikey, jsonB64, keyPEM, cerPEM.
        Return Me.BeginInvoke("timbrarJSON3", New Object() {apikey, jsonB64, keyPEM, cerPEM}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndtimbrarJSON3(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbrado
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrarJSON3Async(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String)
        ' Nothing-token overload for timbrarJSON3Async.
        Me.timbrarJSON3Async(apikey, jsonB64, keyPEM, cerPEM, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrarJSON3Async(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal userState As Object)
        If (Me.timbrarJSON3OperationCompleted Is Nothing) Then
            Me.timbrarJSON3OperationCompleted = AddressOf Me.OntimbrarJSON3OperationCompleted
        End If
        ' Queues timbrarJSON3 with its own delegate, so replies go to timbrarJSON3Completed.
        Me.InvokeAsync("timbrarJSON3", New Object() {apikey, jsonB64, keyPEM, cerPEM}, Me.timbrarJSON3OperationCompleted, userState)
    End Sub
    
    Private Sub OntimbrarJSON3OperationCompleted(ByVal arg As Object)
        If (Not (Me.timbrarJSON3CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises timbrarJSON3Completed with the base class's completion values.
            RaiseEvent timbrarJSON3Completed(Me, New timbrarJSON3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrarTXT", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrarTXT(ByVal apikey As String, ByVal txtB64 As String, ByVal keyPEM As String, ByVal cerPEM As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbrado
        ' txtB64 takes the second slot that the JSON operations give to jsonB64. The string is
        ' forwarded with no encoding or checking here, so it must already be in the form the
        ' service expects.
        Dim results() As Object = Me.Invoke("timbrarTXT", New Object() {apikey, txtB64, keyPEM, cerPEM})
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Function BegintimbrarTXT(ByVal apikey As String, ByVal txtB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of timbrarTXT; its handle belongs with EndtimbrarTXT.
        Return Me.BeginInvoke("timbrarTXT", New Object() {apikey, txtB64, keyPEM, cerPEM}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndtimbrarTXT(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbrado
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Element 0 of the timbrarTXT reply, cast to RespuestaTimbrado.
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrarTXTAsync(ByVal apikey As String, ByVal txtB64 As String, ByVal keyPEM As String, ByVal cerPEM As String)
        ' Four-argument form of timbrarTXTAsync with a Nothing token.
        Me.timbrarTXTAsync(apikey, txtB64, keyPEM, cerPEM, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrarTXTAsync(ByVal apikey As String, ByVal txtB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal userState As Object)
        If (Me.timbrarTXTOperationCompleted Is Nothing) Then
            Me.timbrarTXTOperationCompleted = AddressOf Me.OntimbrarTXTOperationCompleted
        End If
        ' Queues timbrarTXT; completion reaches OntimbrarTXTOperationCompleted through the cached
        ' delegate.
        Me.InvokeAsync("timbrarTXT", New Object() {apikey, txtB64, keyPEM, cerPEM}, Me.timbrarTXTOperationCompleted, userState)
    End Sub
    
    Private Sub OntimbrarTXTOperationCompleted(ByVal arg As Object)
        If (Not (Me.timbrarTXTCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Turns the completion into timbrarTXTCompletedEventArgs.
            RaiseEvent timbrarTXTCompleted(Me, New timbrarTXTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrarTXT2", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrarTXT2(ByVal apikey As String, ByVal txtB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal plantilla As String, ByVal logoB64 As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbrado
        ' Six parts, the most of any timbrar operation here: apikey, txtB64, keyPEM, cerPEM,
        ' plantilla, logoB64. plantilla and logoB64 are both trailing strings, so their order in
        ' the array must match the parameter list.
        Dim results() As Object = Me.Invoke("timbrarTXT2", New Object() {apikey, txtB64, keyPEM, cerPEM, plantilla, logoB64})
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Function BegintimbrarTXT2(ByVal apikey As String, ByVal txtB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal plantilla As String, ByVal logoB64 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form with all six parts before callback and asyncState.
        Return Me.BeginInvoke("timbrarTXT2", New Object() {apikey, txtB64, keyPEM, cerPEM, plantilla, logoB64}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndtimbrarTXT2(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbrado
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Reads the timbrarTXT2 reply as RespuestaTimbrado.
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrarTXT2Async(ByVal apikey As String, ByVal txtB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal plantilla As String, ByVal logoB64 As String)
        ' Six-argument convenience overload; completes with UserState Nothing.
        Me.timbrarTXT2Async(apikey, txtB64, keyPEM, cerPEM, plantilla, logoB64, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrarTXT2Async(ByVal apikey As String, ByVal txtB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal plantilla As String, ByVal logoB64 As String, ByVal userState As Object)
        If (Me.timbrarTXT2OperationCompleted Is Nothing) Then
            Me.timbrarTXT2OperationCompleted = AddressOf Me.OntimbrarTXT2OperationCompleted
        End If
        ' Queues the six-part timbrarTXT2 request with its own cached delegate.
        Me.InvokeAsync("timbrarTXT2", New Object() {apikey, txtB64, keyPEM, cerPEM, plantilla, logoB64}, Me.timbrarTXT2OperationCompleted, userState)
    End Sub
    
    Private Sub OntimbrarTXT2OperationCompleted(ByVal arg As Object)
        If (Not (Me.timbrarTXT2CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises timbrarTXT2Completed with the results and token of this request.
            RaiseEvent timbrarTXT2Completed(Me, New timbrarTXT2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrarTXT3", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrarTXT3(ByVal apikey As String, ByVal txtB64 As String, ByVal keyPEM As String, ByVal cerPEM As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbrado
        ' Same four-part shape as timbrarTXT, sent as timbrarTXT3.
        Dim results() As Object = Me.Invoke("timbrarTXT3", New Object() {apikey, txtB64, keyPEM, cerPEM})
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Function BegintimbrarTXT3(ByVal apikey As String, ByVal txtB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of timbrarTXT3 with apikey, txtB64, keyPEM, cerPEM.
        Return Me.BeginInvoke("timbrarTXT3", New Object() {apikey, txtB64, keyPEM, cerPEM}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndtimbrarTXT3(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbrado
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrarTXT3Async(ByVal apikey As String, ByVal txtB64 As String, ByVal keyPEM As String, ByVal cerPEM As String)
        ' Nothing-token overload for timbrarTXT3Async.
        Me.timbrarTXT3Async(apikey, txtB64, keyPEM, cerPEM, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrarTXT3Async(ByVal apikey As String, ByVal txtB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal userState As Object)
        If (Me.timbrarTXT3OperationCompleted Is Nothing) Then
            Me.timbrarTXT3OperationCompleted = AddressOf Me.OntimbrarTXT3OperationCompleted
        End If
        ' Queues timbrarTXT3; its replies surface as timbrarTXT3Completed.
        Me.InvokeAsync("timbrarTXT3", New Object() {apikey, txtB64, keyPEM, cerPEM}, Me.timbrarTXT3OperationCompleted, userState)
    End Sub
    
    Private Sub OntimbrarTXT3OperationCompleted(ByVal arg As Object)
        If (Not (Me.timbrarTXT3CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion in timbrarTXT3CompletedEventArgs.
            RaiseEvent timbrarTXT3Completed(Me, New timbrarTXT3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#cancelar", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function cancelar(ByVal apikey As String, ByVal keyCSD As String, ByVal cerCSD As String, ByVal passCSD As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaCancelar
        ' Eight parts, with total as the only non-string. The serializer writes a Double in
        ' invariant form, so 1160.5 goes out as 1160.5 whatever the thread's culture. The order is
        ' key, certificate, password, then uuid, rfcEmisor, rfcReceptor, total.
        Dim results() As Object = Me.Invoke("cancelar", New Object() {apikey, keyCSD, cerCSD, passCSD, uuid, rfcEmisor, rfcReceptor, total})
        ' Reply type RespuestaCancelar, shared by cancelar2, cancelarPFX, cancelarPFX2,
        ' cancelarRetencionCSD and cancelarSP.
        Return CType(results(0),RespuestaCancelar)
    End Function
    
    '''<remarks/>
    Public Function Begincancelar(ByVal apikey As String, ByVal keyCSD As String, ByVal cerCSD As String, ByVal passCSD As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of cancelar; total is boxed into the array like the blocking form.
        Return Me.BeginInvoke("cancelar", New Object() {apikey, keyCSD, cerCSD, passCSD, uuid, rfcEmisor, rfcReceptor, total}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function Endcancelar(ByVal asyncResult As System.IAsyncResult) As RespuestaCancelar
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Casts the cancelar reply to RespuestaCancelar after EndInvoke rethrows any failure.
        Return CType(results(0),RespuestaCancelar)
    End Function
    
    '''<remarks/>
    Public Overloads Sub cancelarAsync(ByVal apikey As String, ByVal keyCSD As String, ByVal cerCSD As String, ByVal passCSD As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double)
        ' Nothing-token overload of cancelarAsync with all eight arguments unchanged.
        Me.cancelarAsync(apikey, keyCSD, cerCSD, passCSD, uuid, rfcEmisor, rfcReceptor, total, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub cancelarAsync(ByVal apikey As String, ByVal keyCSD As String, ByVal cerCSD As String, ByVal passCSD As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double, ByVal userState As Object)
        If (Me.cancelarOperationCompleted Is Nothing) Then
            Me.cancelarOperationCompleted = AddressOf Me.OncancelarOperationCompleted
        End If
        ' Queues the eight-part cancelar request through its own delegate.
        Me.InvokeAsync("cancelar", New Object() {apikey, keyCSD, cerCSD, passCSD, uuid, rfcEmisor, rfcReceptor, total}, Me.cancelarOperationCompleted, userState)
    End Sub
    
    Private Sub OncancelarOperationCompleted(ByVal arg As Object)
        If (Not (Me.cancelarCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises cancelarCompleted with the completion values.
            RaiseEvent cancelarCompleted(Me, New cancelarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#cancelar2", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function cancelar2(ByVal apikey As String, ByVal keyCSD As String, ByVal cerCSD As String, ByVal passCSD As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double, ByVal motivo As String, ByVal folioSustitucion As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaCancelar
        ' Extends cancelar with motivo and folioSustitucion after total, ten parts in all. Both
        ' additions are strings placed last, so passing them in swapped order still compiles.
        Dim results() As Object = Me.Invoke("cancelar2", New Object() {apikey, keyCSD, cerCSD, passCSD, uuid, rfcEmisor, rfcReceptor, total, motivo, folioSustitucion})
        Return CType(results(0),RespuestaCancelar)
    End Function
    
    '''<remarks/>
    Public Function Begincancelar2(ByVal apikey As String, ByVal keyCSD As String, ByVal cerCSD As String, ByVal passCSD As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double, ByVal motivo As String, ByVal folioSustitucion As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form with the ten parts in the order of the blocking call.
        Return Me.BeginInvoke("cancelar2", New Object() {apikey, keyCSD, cerCSD, passCSD, uuid, rfcEmisor, rfcReceptor, total, motivo, folioSustitucion}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function Endcancelar2(ByVal asyncResult As System.IAsyncResult) As RespuestaCancelar
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Reads the cancelar2 reply as RespuestaCancelar.
        Return CType(results(0),RespuestaCancelar)
    End Function
    
    '''<remarks/>
    Public Overloads Sub cancelar2Async(ByVal apikey As String, ByVal keyCSD As String, ByVal cerCSD As String, ByVal passCSD As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double, ByVal motivo As String, ByVal folioSustitucion As String)
        ' Ten-argument overload completing with UserState Nothing.
        Me.cancelar2Async(apikey, keyCSD, cerCSD, passCSD, uuid, rfcEmisor, rfcReceptor, total, motivo, folioSustitucion, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub cancelar2Async(ByVal apikey As String, ByVal keyCSD As String, ByVal cerCSD As String, ByVal passCSD As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double, ByVal motivo As String, ByVal folioSustitucion As String, ByVal userState As Object)
        If (Me.cancelar2OperationCompleted Is Nothing) Then
            Me.cancelar2OperationCompleted = AddressOf Me.Oncancelar2OperationCompleted
        End If
        ' Queues cancelar2 with its own delegate, so completion raises cancelar2Completed, not
        ' cancelarCompleted.
        Me.InvokeAsync("cancelar2", New Object() {apikey, keyCSD, cerCSD, passCSD, uuid, rfcEmisor, rfcReceptor, total, motivo, folioSustitucion}, Me.cancelar2OperationCompleted, userState)
    End Sub
    
    Private Sub Oncancelar2OperationCompleted(ByVal arg As Object)
        If (Not (Me.cancelar2CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion in cancelar2CompletedEventArgs.
            RaiseEvent cancelar2Completed(Me, New cancelar2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#cancelarPFX", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function cancelarPFX(ByVal apikey As String, ByVal filePFX As String, ByVal passPFX As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaCancelar
        ' Replaces the key, certificate and password trio of cancelar with filePFX and passPFX,
        ' giving seven parts. Both are sent as plain strings with no handling here.
        Dim results() As Object = Me.Invoke("cancelarPFX", New Object() {apikey, filePFX, passPFX, uuid, rfcEmisor, rfcReceptor, total})
        Return CType(results(0),RespuestaCancelar)
    End Function
    
    '''<remarks/>
    Public Function BegincancelarPFX(ByVal apikey As String, ByVal filePFX As String, ByVal passPFX As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of cancelarPFX with the seven parts.
        Return Me.BeginInvoke("cancelarPFX", New Object() {apikey, filePFX, passPFX, uuid, rfcEmisor, rfcReceptor, total}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndcancelarPFX(ByVal asyncResult As System.IAsyncResult) As RespuestaCancelar
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Casts the cancelarPFX reply to RespuestaCancelar.
        Return CType(results(0),RespuestaCancelar)
    End Function
    
    '''<remarks/>
    Public Overloads Sub cancelarPFXAsync(ByVal apikey As String, ByVal filePFX As String, ByVal passPFX As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double)
        ' Nothing-token overload for cancelarPFXAsync.
        Me.cancelarPFXAsync(apikey, filePFX, passPFX, uuid, rfcEmisor, rfcReceptor, total, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub cancelarPFXAsync(ByVal apikey As String, ByVal filePFX As String, ByVal passPFX As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double, ByVal userState As Object)
        If (Me.cancelarPFXOperationCompleted Is Nothing) Then
            Me.cancelarPFXOperationCompleted = AddressOf Me.OncancelarPFXOperationCompleted
        End If
        ' Queues cancelarPFX through cancelarPFXOperationCompleted.
        Me.InvokeAsync("cancelarPFX", New Object() {apikey, filePFX, passPFX, uuid, rfcEmisor, rfcReceptor, total}, Me.cancelarPFXOperationCompleted, userState)
    End Sub
    
    Private Sub OncancelarPFXOperationCompleted(ByVal arg As Object)
        If (Not (Me.cancelarPFXCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises cancelarPFXCompleted with this call's completion values.
            RaiseEvent cancelarPFXCompleted(Me, New cancelarPFXCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#cancelarPFX2", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function cancelarPFX2(ByVal apikey As String, ByVal filePFX As String, ByVal passPFX As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double, ByVal motivo As String, ByVal folioSustitucion As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaCancelar
        ' cancelarPFX plus motivo and folioSustitucion at the end, nine parts. total stays a
        ' Double as in the other cancellation calls.
        Dim results() As Object = Me.Invoke("cancelarPFX2", New Object() {apikey, filePFX, passPFX, uuid, rfcEmisor, rfcReceptor, total, motivo, folioSustitucion})
        Return CType(results(0),RespuestaCancelar)
    End Function
    
    '''<remarks/>
    Public Function BegincancelarPFX2(ByVal apikey As String, ByVal filePFX As String, ByVal passPFX As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double, ByVal motivo As String, ByVal folioSustitucion As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of cancelarPFX2 with its nine parts.
        Return Me.BeginInvoke("cancelarPFX2", New Object() {apikey, filePFX, passPFX, uuid, rfcEmisor, rfcReceptor, total, motivo, folioSustitucion}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndcancelarPFX2(ByVal asyncResult As System.IAsyncResult) As RespuestaCancelar
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Reads the cancelarPFX2 reply as RespuestaCancelar.
        Return CType(results(0),RespuestaCancelar)
    End Function
    
    '''<remarks/>
    Public Overloads Sub cancelarPFX2Async(ByVal apikey As String, ByVal filePFX As String, ByVal passPFX As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double, ByVal motivo As String, ByVal folioSustitucion As String)
        ' Nine-argument overload with a Nothing token.
        Me.cancelarPFX2Async(apikey, filePFX, passPFX, uuid, rfcEmisor, rfcReceptor, total, motivo, folioSustitucion, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub cancelarPFX2Async(ByVal apikey As String, ByVal filePFX As String, ByVal passPFX As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As Double, ByVal motivo As String, ByVal folioSustitucion As String, ByVal userState As Object)
        If (Me.cancelarPFX2OperationCompleted Is Nothing) Then
            Me.cancelarPFX2OperationCompleted = AddressOf Me.OncancelarPFX2OperationCompleted
        End If
        ' Queues cancelarPFX2 with its own cached delegate.
        Me.InvokeAsync("cancelarPFX2", New Object() {apikey, filePFX, passPFX, uuid, rfcEmisor, rfcReceptor, total, motivo, folioSustitucion}, Me.cancelarPFX2OperationCompleted, userState)
    End Sub
    
    Private Sub OncancelarPFX2OperationCompleted(ByVal arg As Object)
        If (Not (Me.cancelarPFX2CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion in cancelarPFX2CompletedEventArgs.
            RaiseEvent cancelarPFX2Completed(Me, New cancelarPFX2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#consultarEstadoSAT", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function consultarEstadoSAT(ByVal apikey As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaEstatusSAT
        ' Here total is a String, unlike the Double of the cancellation calls, and is sent exactly
        ' as given. A caller formatting 1160.5 under a culture with a decimal comma sends 1160,5.
        ' The reply type is RespuestaEstatusSAT.
        Dim results() As Object = Me.Invoke("consultarEstadoSAT", New Object() {apikey, uuid, rfcEmisor, rfcReceptor, total})
        Return CType(results(0),RespuestaEstatusSAT)
    End Function
    
    '''<remarks/>
    Public Function BeginconsultarEstadoSAT(ByVal apikey As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of consultarEstadoSAT with the five string parts.
        Return Me.BeginInvoke("consultarEstadoSAT", New Object() {apikey, uuid, rfcEmisor, rfcReceptor, total}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndconsultarEstadoSAT(ByVal asyncResult As System.IAsyncResult) As RespuestaEstatusSAT
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Casts the reply to RespuestaEstatusSAT.
        Return CType(results(0),RespuestaEstatusSAT)
    End Function
    
    '''<remarks/>
    Public Overloads Sub consultarEstadoSATAsync(ByVal apikey As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As String)
        ' Nothing-token overload for consultarEstadoSATAsync.
        Me.consultarEstadoSATAsync(apikey, uuid, rfcEmisor, rfcReceptor, total, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub consultarEstadoSATAsync(ByVal apikey As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal rfcReceptor As String, ByVal total As String, ByVal userState As Object)
        If (Me.consultarEstadoSATOperationCompleted Is Nothing) Then
            Me.consultarEstadoSATOperationCompleted = AddressOf Me.OnconsultarEstadoSATOperationCompleted
        End If
        ' Queues consultarEstadoSAT; completion raises consultarEstadoSATCompleted.
        Me.InvokeAsync("consultarEstadoSAT", New Object() {apikey, uuid, rfcEmisor, rfcReceptor, total}, Me.consultarEstadoSATOperationCompleted, userState)
    End Sub
    
    Private Sub OnconsultarEstadoSATOperationCompleted(ByVal arg As Object)
        If (Not (Me.consultarEstadoSATCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion in consultarEstadoSATCompletedEventArgs.
            RaiseEvent consultarEstadoSATCompleted(Me, New consultarEstadoSATCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#consultarCreditosDisponibles", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function consultarCreditosDisponibles(ByVal apikey As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaCreditos
        ' The only operation here with a single part, apikey. The reply is read as
        ' RespuestaCreditos.
        Dim results() As Object = Me.Invoke("consultarCreditosDisponibles", New Object() {apikey})
        Return CType(results(0),RespuestaCreditos)
    End Function
    
    '''<remarks/>
    Public Function BeginconsultarCreditosDisponibles(ByVal apikey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of consultarCreditosDisponibles; only apikey is sent.
        Return Me.BeginInvoke("consultarCreditosDisponibles", New Object() {apikey}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndconsultarCreditosDisponibles(ByVal asyncResult As System.IAsyncResult) As RespuestaCreditos
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Casts the finished reply to RespuestaCreditos.
        Return CType(results(0),RespuestaCreditos)
    End Function
    
    '''<remarks/>
    Public Overloads Sub consultarCreditosDisponiblesAsync(ByVal apikey As String)
        ' One-argument overload completing with UserState Nothing.
        Me.consultarCreditosDisponiblesAsync(apikey, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub consultarCreditosDisponiblesAsync(ByVal apikey As String, ByVal userState As Object)
        If (Me.consultarCreditosDisponiblesOperationCompleted Is Nothing) Then
            Me.consultarCreditosDisponiblesOperationCompleted = AddressOf Me.OnconsultarCreditosDisponiblesOperationCompleted
        End If
        ' Queues the one-part request through its cached delegate.
        Me.InvokeAsync("consultarCreditosDisponibles", New Object() {apikey}, Me.consultarCreditosDisponiblesOperationCompleted, userState)
    End Sub
    
    Private Sub OnconsultarCreditosDisponiblesOperationCompleted(ByVal arg As Object)
        If (Not (Me.consultarCreditosDisponiblesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises consultarCreditosDisponiblesCompleted with the completion values.
            RaiseEvent consultarCreditosDisponiblesCompleted(Me, New consultarCreditosDisponiblesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#consultarCfdisRelacionados", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function consultarCfdisRelacionados(ByVal apikey As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal uuid As String, ByVal rfcEmisor As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaRelacionados
        ' Five parts with keyPEM and cerPEM before uuid and rfcEmisor, the reverse of the key-last
        ' layout in the timbrar operations. The reply is read as RespuestaRelacionados.
        Dim results() As Object = Me.Invoke("consultarCfdisRelacionados", New Object() {apikey, keyPEM, cerPEM, uuid, rfcEmisor})
        Return CType(results(0),RespuestaRelacionados)
    End Function
    
    '''<remarks/>
    Public Function BeginconsultarCfdisRelacionados(ByVal apikey As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form with the same five-part order.
        Return Me.BeginInvoke("consultarCfdisRelacionados", New Object() {apikey, keyPEM, cerPEM, uuid, rfcEmisor}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndconsultarCfdisRelacionados(ByVal asyncResult As System.IAsyncResult) As RespuestaRelacionados
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Casts the reply to RespuestaRelacionados.
        Return CType(results(0),RespuestaRelacionados)
    End Function
    
    '''<remarks/>
    Public Overloads Sub consultarCfdisRelacionadosAsync(ByVal apikey As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal uuid As String, ByVal rfcEmisor As String)
        ' Nothing-token overload for consultarCfdisRelacionadosAsync.
        Me.consultarCfdisRelacionadosAsync(apikey, keyPEM, cerPEM, uuid, rfcEmisor, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub consultarCfdisRelacionadosAsync(ByVal apikey As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal uuid As String, ByVal rfcEmisor As String, ByVal userState As Object)
        If (Me.consultarCfdisRelacionadosOperationCompleted Is Nothing) Then
            Me.consultarCfdisRelacionadosOperationCompleted = AddressOf Me.OnconsultarCfdisRelacionadosOperationCompleted
        End If
        ' Queues consultarCfdisRelacionados through its own delegate.
        Me.InvokeAsync("consultarCfdisRelacionados", New Object() {apikey, keyPEM, cerPEM, uuid, rfcEmisor}, Me.consultarCfdisRelacionadosOperationCompleted, userState)
    End Sub
    
    Private Sub OnconsultarCfdisRelacionadosOperationCompleted(ByVal arg As Object)
        If (Not (Me.consultarCfdisRelacionadosCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion in consultarCfdisRelacionadosCompletedEventArgs.
            RaiseEvent consultarCfdisRelacionadosCompleted(Me, New consultarCfdisRelacionadosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#consultarAutorizacionesPendientes", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function consultarAutorizacionesPendientes(ByVal apikey As String, ByVal keyPEM As String, ByVal cerPEM As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaPendientes
        ' Three parts: apikey, keyPEM, cerPEM. No document identifier is sent. The reply is read
        ' as RespuestaPendientes.
        Dim results() As Object = Me.Invoke("consultarAutorizacionesPendientes", New Object() {apikey, keyPEM, cerPEM})
        Return CType(results(0),RespuestaPendientes)
    End Function
    
    '''<remarks/>
    Public Function BeginconsultarAutorizacionesPendientes(ByVal apikey As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of consultarAutorizacionesPendientes.
        Return Me.BeginInvoke("consultarAutorizacionesPendientes", New Object() {apikey, keyPEM, cerPEM}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndconsultarAutorizacionesPendientes(ByVal asyncResult As System.IAsyncResult) As RespuestaPendientes
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Casts the reply to RespuestaPendientes.
        Return CType(results(0),RespuestaPendientes)
    End Function
    
    '''<remarks/>
    Public Overloads Sub consultarAutorizacionesPendientesAsync(ByVal apikey As String, ByVal keyPEM As String, ByVal cerPEM As String)
        ' Three-argument overload with a Nothing token.
        Me.consultarAutorizacionesPendientesAsync(apikey, keyPEM, cerPEM, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub consultarAutorizacionesPendientesAsync(ByVal apikey As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal userState As Object)
        If (Me.consultarAutorizacionesPendientesOperationCompleted Is Nothing) Then
            Me.consultarAutorizacionesPendientesOperationCompleted = AddressOf Me.OnconsultarAutorizacionesPendientesOperationCompleted
        End If
        ' Queues the three-part request; completion raises
        ' consultarAutorizacionesPendientesCompleted.
        Me.InvokeAsync("consultarAutorizacionesPendientes", New Object() {apikey, keyPEM, cerPEM}, Me.consultarAutorizacionesPendientesOperationCompleted, userState)
    End Sub
    
    Private Sub OnconsultarAutorizacionesPendientesOperationCompleted(ByVal arg As Object)
        If (Not (Me.consultarAutorizacionesPendientesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the completion values into the operation's own event args.
            RaiseEvent consultarAutorizacionesPendientesCompleted(Me, New consultarAutorizacionesPendientesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#autorizarCancelacion", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function autorizarCancelacion(ByVal apikey As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal uuid As String, ByVal respuesta As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaAutorizar
        ' Sends uuid and respuesta after the key and certificate. respuesta is passed as free
        ' text, with no check here on which values are allowed. The reply is read as
        ' RespuestaAutorizar.
        Dim results() As Object = Me.Invoke("autorizarCancelacion", New Object() {apikey, keyPEM, cerPEM, uuid, respuesta})
        Return CType(results(0),RespuestaAutorizar)
    End Function
    
    '''<remarks/>
    Public Function BeginautorizarCancelacion(ByVal apikey As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal uuid As String, ByVal respuesta As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of autorizarCancelacion with the five parts.
        Return Me.BeginInvoke("autorizarCancelacion", New Object() {apikey, keyPEM, cerPEM, uuid, respuesta}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndautorizarCancelacion(ByVal asyncResult As System.IAsyncResult) As RespuestaAutorizar
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Casts the reply to RespuestaAutorizar.
        Return CType(results(0),RespuestaAutorizar)
    End Function
    
    '''<remarks/>
    Public Overloads Sub autorizarCancelacionAsync(ByVal apikey As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal uuid As String, ByVal respuesta As String)
        ' Nothing-token overload for autorizarCancelacionAsync.
        Me.autorizarCancelacionAsync(apikey, keyPEM, cerPEM, uuid, respuesta, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub autorizarCancelacionAsync(ByVal apikey As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal uuid As String, ByVal respuesta As String, ByVal userState As Object)
        If (Me.autorizarCancelacionOperationCompleted Is Nothing) Then
            Me.autorizarCancelacionOperationCompleted = AddressOf Me.OnautorizarCancelacionOperationCompleted
        End If
        ' Queues autorizarCancelacion through its cached delegate.
        Me.InvokeAsync("autorizarCancelacion", New Object() {apikey, keyPEM, cerPEM, uuid, respuesta}, Me.autorizarCancelacionOperationCompleted, userState)
    End Sub
    
    Private Sub OnautorizarCancelacionOperationCompleted(ByVal arg As Object)
        If (Not (Me.autorizarCancelacionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion in autorizarCancelacionCompletedEventArgs.
            RaiseEvent autorizarCancelacionCompleted(Me, New autorizarCancelacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrarRetencion", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrarRetencion(ByVal apikey As String, ByVal xml As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbrado
        ' The second parameter is named xml here, not xmlCFDI. The SOAP part names are taken from
        ' the parameter names, so renaming it would change the element the service receives.
        Dim results() As Object = Me.Invoke("timbrarRetencion", New Object() {apikey, xml})
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Function BegintimbrarRetencion(ByVal apikey As String, ByVal xml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of timbrarRetencion with apikey and xml.
        Return Me.BeginInvoke("timbrarRetencion", New Object() {apikey, xml}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndtimbrarRetencion(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbrado
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Casts the timbrarRetencion reply to RespuestaTimbrado.
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrarRetencionAsync(ByVal apikey As String, ByVal xml As String)
        ' Nothing-token overload for timbrarRetencionAsync.
        Me.timbrarRetencionAsync(apikey, xml, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrarRetencionAsync(ByVal apikey As String, ByVal xml As String, ByVal userState As Object)
        If (Me.timbrarRetencionOperationCompleted Is Nothing) Then
            Me.timbrarRetencionOperationCompleted = AddressOf Me.OntimbrarRetencionOperationCompleted
        End If
        ' Queues timbrarRetencion; completion raises timbrarRetencionCompleted.
        Me.InvokeAsync("timbrarRetencion", New Object() {apikey, xml}, Me.timbrarRetencionOperationCompleted, userState)
    End Sub
    
    Private Sub OntimbrarRetencionOperationCompleted(ByVal arg As Object)
        If (Not (Me.timbrarRetencionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion in timbrarRetencionCompletedEventArgs.
            RaiseEvent timbrarRetencionCompleted(Me, New timbrarRetencionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrarRetencionTFD", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrarRetencionTFD(ByVal apikey As String, ByVal xml As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbrado
        ' Same two-part shape as timbrarRetencion under the name timbrarRetencionTFD, including
        ' the parameter name xml.
        Dim results() As Object = Me.Invoke("timbrarRetencionTFD", New Object() {apikey, xml})
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Function BegintimbrarRetencionTFD(ByVal apikey As String, ByVal xml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of timbrarRetencionTFD.
        Return Me.BeginInvoke("timbrarRetencionTFD", New Object() {apikey, xml}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndtimbrarRetencionTFD(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbrado
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Reads the reply as RespuestaTimbrado.
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrarRetencionTFDAsync(ByVal apikey As String, ByVal xml As String)
        ' Nothing-token overload for timbrarRetencionTFDAsync.
        Me.timbrarRetencionTFDAsync(apikey, xml, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrarRetencionTFDAsync(ByVal apikey As String, ByVal xml As String, ByVal userState As Object)
        If (Me.timbrarRetencionTFDOperationCompleted Is Nothing) Then
            Me.timbrarRetencionTFDOperationCompleted = AddressOf Me.OntimbrarRetencionTFDOperationCompleted
        End If
        ' Queues timbrarRetencionTFD with its own delegate.
        Me.InvokeAsync("timbrarRetencionTFD", New Object() {apikey, xml}, Me.timbrarRetencionTFDOperationCompleted, userState)
    End Sub
    
    Private Sub OntimbrarRetencionTFDOperationCompleted(ByVal arg As Object)
        If (Not (Me.timbrarRetencionTFDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises timbrarRetencionTFDCompleted with the completion values.
            RaiseEvent timbrarRetencionTFDCompleted(Me, New timbrarRetencionTFDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrarRetencionJSON", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrarRetencionJSON(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal plantilla As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbrado
        ' Same five-part layout as timbrarJSON2 (apikey, jsonB64, keyPEM, cerPEM, plantilla), sent
        ' as timbrarRetencionJSON.
        Dim results() As Object = Me.Invoke("timbrarRetencionJSON", New Object() {apikey, jsonB64, keyPEM, cerPEM, plantilla})
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Function BegintimbrarRetencionJSON(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal plantilla As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form with the five parts in the blocking form's order.
        Return Me.BeginInvoke("timbrarRetencionJSON", New Object() {apikey, jsonB64, keyPEM, cerPEM, plantilla}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndtimbrarRetencionJSON(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbrado
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Casts the reply to RespuestaTimbrado.
        Return CType(results(0),RespuestaTimbrado)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrarRetencionJSONAsync(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal plantilla As String)
        ' Five-argument overload completing with UserState Nothing.
        Me.timbrarRetencionJSONAsync(apikey, jsonB64, keyPEM, cerPEM, plantilla, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrarRetencionJSONAsync(ByVal apikey As String, ByVal jsonB64 As String, ByVal keyPEM As String, ByVal cerPEM As String, ByVal plantilla As String, ByVal userState As Object)
        If (Me.timbrarRetencionJSONOperationCompleted Is Nothing) Then
            Me.timbrarRetencionJSONOperationCompleted = AddressOf Me.OntimbrarRetencionJSONOperationCompleted
        End If
        ' Queues timbrarRetencionJSON through its cached delegate.
        Me.InvokeAsync("timbrarRetencionJSON", New Object() {apikey, jsonB64, keyPEM, cerPEM, plantilla}, Me.timbrarRetencionJSONOperationCompleted, userState)
    End Sub
    
    Private Sub OntimbrarRetencionJSONOperationCompleted(ByVal arg As Object)
        If (Not (Me.timbrarRetencionJSONCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion in timbrarRetencionJSONCompletedEventArgs.
            RaiseEvent timbrarRetencionJSONCompleted(Me, New timbrarRetencionJSONCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#cancelarRetencionCSD", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function cancelarRetencionCSD(ByVal apikey As String, ByVal keyCSD As String, ByVal cerCSD As String, ByVal passCSD As String, ByVal rfcEmisor As String, ByVal uuid As String, ByVal motivo As String, ByVal folioSustitucion As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaCancelar
        ' Puts rfcEmisor before uuid, the reverse of cancelar2, and has no total or rfcReceptor.
        ' Both are strings, so code adapted from cancelar2 can swap them without a compile error.
        Dim results() As Object = Me.Invoke("cancelarRetencionCSD", New Object() {apikey, keyCSD, cerCSD, passCSD, rfcEmisor, uuid, motivo, folioSustitucion})
        Return CType(results(0),RespuestaCancelar)
    End Function
    
    '''<remarks/>
    Public Function BegincancelarRetencionCSD(ByVal apikey As String, ByVal keyCSD As String, ByVal cerCSD As String, ByVal passCSD As String, ByVal rfcEmisor As String, ByVal uuid As String, ByVal motivo As String, ByVal folioSustitucion As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form with rfcEmisor still ahead of uuid.
        Return Me.BeginInvoke("cancelarRetencionCSD", New Object() {apikey, keyCSD, cerCSD, passCSD, rfcEmisor, uuid, motivo, folioSustitucion}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndcancelarRetencionCSD(ByVal asyncResult As System.IAsyncResult) As RespuestaCancelar
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Casts the cancelarRetencionCSD reply to RespuestaCancelar.
        Return CType(results(0),RespuestaCancelar)
    End Function
    
    '''<remarks/>
    Public Overloads Sub cancelarRetencionCSDAsync(ByVal apikey As String, ByVal keyCSD As String, ByVal cerCSD As String, ByVal passCSD As String, ByVal rfcEmisor As String, ByVal uuid As String, ByVal motivo As String, ByVal folioSustitucion As String)
        ' Nothing-token overload keeping the eight arguments in order.
        Me.cancelarRetencionCSDAsync(apikey, keyCSD, cerCSD, passCSD, rfcEmisor, uuid, motivo, folioSustitucion, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub cancelarRetencionCSDAsync(ByVal apikey As String, ByVal keyCSD As String, ByVal cerCSD As String, ByVal passCSD As String, ByVal rfcEmisor As String, ByVal uuid As String, ByVal motivo As String, ByVal folioSustitucion As String, ByVal userState As Object)
        If (Me.cancelarRetencionCSDOperationCompleted Is Nothing) Then
            Me.cancelarRetencionCSDOperationCompleted = AddressOf Me.OncancelarRetencionCSDOperationCompleted
        End If
        ' Queues cancelarRetencionCSD with its own delegate.
        Me.InvokeAsync("cancelarRetencionCSD", New Object() {apikey, keyCSD, cerCSD, passCSD, rfcEmisor, uuid, motivo, folioSustitucion}, Me.cancelarRetencionCSDOperationCompleted, userState)
    End Sub
    
    Private Sub OncancelarRetencionCSDOperationCompleted(ByVal arg As Object)
        If (Not (Me.cancelarRetencionCSDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises cancelarRetencionCSDCompleted with the completion values.
            RaiseEvent cancelarRetencionCSDCompleted(Me, New cancelarRetencionCSDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#timbrarSP", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function timbrarSP(ByVal apikey As String, ByVal xmlCFDI As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaTimbradoSP
        ' Same two-part request as timbrar, but the only operation here whose reply is
        ' RespuestaTimbradoSP.
        Dim results() As Object = Me.Invoke("timbrarSP", New Object() {apikey, xmlCFDI})
        Return CType(results(0),RespuestaTimbradoSP)
    End Function
    
    '''<remarks/>
    Public Function BegintimbrarSP(ByVal apikey As String, ByVal xmlCFDI As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of timbrarSP; pair it with EndtimbrarSP, whose cast differs from the other
        ' timbrar End methods.
        Return Me.BeginInvoke("timbrarSP", New Object() {apikey, xmlCFDI}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndtimbrarSP(ByVal asyncResult As System.IAsyncResult) As RespuestaTimbradoSP
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Casts the reply to RespuestaTimbradoSP.
        Return CType(results(0),RespuestaTimbradoSP)
    End Function
    
    '''<remarks/>
    Public Overloads Sub timbrarSPAsync(ByVal apikey As String, ByVal xmlCFDI As String)
        ' Nothing-token overload for timbrarSPAsync.
        Me.timbrarSPAsync(apikey, xmlCFDI, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub timbrarSPAsync(ByVal apikey As String, ByVal xmlCFDI As String, ByVal userState As Object)
        If (Me.timbrarSPOperationCompleted Is Nothing) Then
            Me.timbrarSPOperationCompleted = AddressOf Me.OntimbrarSPOperationCompleted
        End If
        ' Queues timbrarSP; completion raises timbrarSPCompleted.
        Me.InvokeAsync("timbrarSP", New Object() {apikey, xmlCFDI}, Me.timbrarSPOperationCompleted, userState)
    End Sub
    
    Private Sub OntimbrarSPOperationCompleted(ByVal arg As Object)
        If (Not (Me.timbrarSPCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion in timbrarSPCompletedEventArgs.
            RaiseEvent timbrarSPCompleted(Me, New timbrarSPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#cancelarSP", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function cancelarSP(ByVal apikey As String, ByVal rfcEmisor As String, ByVal uuid As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaCancelar
        ' Three parts, apikey, rfcEmisor, uuid, and unlike the other cancellation calls no key,
        ' certificate or password is sent.
        Dim results() As Object = Me.Invoke("cancelarSP", New Object() {apikey, rfcEmisor, uuid})
        Return CType(results(0),RespuestaCancelar)
    End Function
    
    '''<remarks/>
    Public Function BegincancelarSP(ByVal apikey As String, ByVal rfcEmisor As String, ByVal uuid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of cancelarSP.
        Return Me.BeginInvoke("cancelarSP", New Object() {apikey, rfcEmisor, uuid}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndcancelarSP(ByVal asyncResult As System.IAsyncResult) As RespuestaCancelar
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Casts the reply to RespuestaCancelar.
        Return CType(results(0),RespuestaCancelar)
    End Function
    
    '''<remarks/>
    Public Overloads Sub cancelarSPAsync(ByVal apikey As String, ByVal rfcEmisor As String, ByVal uuid As String)
        ' Nothing-token overload for cancelarSPAsync.
        Me.cancelarSPAsync(apikey, rfcEmisor, uuid, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub cancelarSPAsync(ByVal apikey As String, ByVal rfcEmisor As String, ByVal uuid As String, ByVal userState As Object)
        If (Me.cancelarSPOperationCompleted Is Nothing) Then
            Me.cancelarSPOperationCompleted = AddressOf Me.OncancelarSPOperationCompleted
        End If
        ' Queues cancelarSP through its cached delegate.
        Me.InvokeAsync("cancelarSP", New Object() {apikey, rfcEmisor, uuid}, Me.cancelarSPOperationCompleted, userState)
    End Sub
    
    Private Sub OncancelarSPOperationCompleted(ByVal arg As Object)
        If (Not (Me.cancelarSPCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion in cancelarSPCompletedEventArgs.
            RaiseEvent cancelarSPCompleted(Me, New cancelarSPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ServicioTimbradoWS#validar", requestNamespace:="urn:ws_api", responseNamespace:="urn:ws_api")>  _
    Public Function validar(ByVal apikey As String, ByVal xmlCFDI As String) As <System.Xml.Serialization.SoapElementAttribute("return")> RespuestaValidacion
        ' Two parts like timbrar, with the reply read as RespuestaValidacion.
        Dim results() As Object = Me.Invoke("validar", New Object() {apikey, xmlCFDI})
        Return CType(results(0),RespuestaValidacion)
    End Function
    
    '''<remarks/>
    Public Function Beginvalidar(ByVal apikey As String, ByVal xmlCFDI As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin form of validar.
        Return Me.BeginInvoke("validar", New Object() {apikey, xmlCFDI}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function Endvalidar(ByVal asyncResult As System.IAsyncResult) As RespuestaValidacion
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Casts the finished reply to RespuestaValidacion.
        Return CType(results(0),RespuestaValidacion)
    End Function
    
    '''<remarks/>
    Public Overloads Sub validarAsync(ByVal apikey As String, ByVal xmlCFDI As String)
        ' Nothing-token overload for validarAsync.
        Me.validarAsync(apikey, xmlCFDI, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub validarAsync(ByVal apikey As String, ByVal xmlCFDI As String, ByVal userState As Object)
        If (Me.validarOperationCompleted Is Nothing) Then
            Me.validarOperationCompleted = AddressOf Me.OnvalidarOperationCompleted
        End If
        ' Queues validar with its own delegate; completion raises validarCompleted.
        Me.InvokeAsync("validar", New Object() {apikey, xmlCFDI}, Me.validarOperationCompleted, userState)
    End Sub
    
    Private Sub OnvalidarOperationCompleted(ByVal arg As Object)
        If (Not (Me.validarCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the completion in validarCompletedEventArgs.
            RaiseEvent validarCompleted(Me, New validarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        ' The base CancelAsync is protected, so this Shadows member makes it public. It cancels
        ' the pending Async call started with the same userState, whose event then reports
        ' Cancelled; Begin/End and blocking calls are not tracked by token.
        MyBase.CancelAsync(userState)
    End Sub
End Class
