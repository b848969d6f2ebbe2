Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' The GeneratedCode attribute marks these delegates as output of the wsdl tool, so
''' regenerating the proxy rewrites this file and hand edits are lost. Each delegate fixes the
''' handler signature for one service operation's completion event.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarJSON2CompletedEventHandler(ByVal sender As Object, ByVal e As timbrarJSON2CompletedEventArgs)

''' <summary>
''' Each numbered variant has its own event-args type, so a handler is bound to exactly one
''' operation and must read that operation's result type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarJSON3CompletedEventHandler(ByVal sender As Object, ByVal e As timbrarJSON3CompletedEventArgs)

''' <summary>
''' Handlers for timbrarJSON receive a timbrarJSONCompletedEventArgs whose Result is a
''' RespuestaTimbrado. That result type is shared by every timbrar and timbrarRetencion argument
''' class below except timbrarSP.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarJSONCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarJSONCompletedEventArgs)

''' <summary>
''' The timbrarRetencion event args also expose Result as RespuestaTimbrado, so code that reads
''' code, message and data can be shared with the plain timbrar handlers.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarRetencionCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarRetencionCompletedEventArgs)

''' <summary>
''' The withholding-receipt operations follow the same pattern as invoice stamping, with
''' separate handlers for the JSON and TFD forms.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarRetencionJSONCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarRetencionJSONCompletedEventArgs)

''' <summary>
''' A handler bound to this delegate cannot be attached to the timbrarRetencionJSON event, because
''' the type of the e parameter differs even though both Result properties return RespuestaTimbrado.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarRetencionTFDCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarRetencionTFDCompletedEventArgs)

''' <summary>
''' timbrarSP is the only timbrar operation whose args return RespuestaTimbradoSP rather than
''' RespuestaTimbrado. A handler written against the other timbrar results will not accept it
''' without a separate overload.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarSPCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarSPCompletedEventArgs)

''' <summary>
''' timbrarTFD completions arrive with args whose Result is cast from results(0) to
''' RespuestaTimbrado, like timbrar and timbrar3.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarTFDCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarTFDCompletedEventArgs)

''' <summary>
''' The three TXT variants each get a distinct delegate and args class, but all three Result
''' properties return RespuestaTimbrado.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarTXT2CompletedEventHandler(ByVal sender As Object, ByVal e As timbrarTXT2CompletedEventArgs)

''' <summary>
''' timbrarTXT3 handlers follow the same contract: check e.Error and e.Cancelled before touching
''' e.Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarTXT3CompletedEventHandler(ByVal sender As Object, ByVal e As timbrarTXT3CompletedEventArgs)

''' <summary>
''' Like every delegate here, sender is typed Object, so a handler must cast it to reach the proxy
''' that raised the event.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarTXTCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarTXTCompletedEventArgs)

''' <summary>
''' validar's args return RespuestaValidacion. As with every args class here, reading Result after a
''' failed or cancelled call throws instead of returning a value.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub validarCompletedEventHandler(ByVal sender As Object, ByVal e As validarCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub consultarCFDICompletedEventHandler(ByVal sender As Object, ByVal e As consultarCFDICompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrar3CompletedEventHandler(ByVal sender As Object, ByVal e As timbrar3CompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarConSelloCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarConSelloCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub cancelarCompletedEventHandler(ByVal sender As Object, ByVal e As cancelarCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub cancelar2CompletedEventHandler(ByVal sender As Object, ByVal e As cancelar2CompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub cancelarPFXCompletedEventHandler(ByVal sender As Object, ByVal e As cancelarPFXCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub cancelarPFX2CompletedEventHandler(ByVal sender As Object, ByVal e As cancelarPFX2CompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub consultarEstadoSATCompletedEventHandler(ByVal sender As Object, ByVal e As consultarEstadoSATCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub consultarCreditosDisponiblesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCreditosDisponiblesCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub consultarCfdisRelacionadosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCfdisRelacionadosCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub consultarAutorizacionesPendientesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarAutorizacionesPendientesCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub autorizarCancelacionCompletedEventHandler(ByVal sender As Object, ByVal e As autorizarCancelacionCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub cancelarRetencionCSDCompletedEventHandler(ByVal sender As Object, ByVal e As cancelarRetencionCSDCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub cancelarSPCompletedEventHandler(ByVal sender As Object, ByVal e As cancelarSPCompletedEventArgs)

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class consultarCFDICompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the raw values produced by one completed call. Only element 0 is ever read, by Result,
    ''' so any further elements are ignored.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Declared Friend, so only code inside this assembly can build these args. It packs the
    ''' outcome of one asynchronous call: the result array, any exception, the cancelled flag and
    ''' the caller's state object.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base constructor keeps exception, cancelled and userState, which handlers read back
        ' as Error, Cancelled and UserState. UserState lets a handler tell concurrent calls apart.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaConsultarCFDI
        Get
            ' Throws before the cast when the call did not succeed. A non-null Error comes back
            ' wrapped in a TargetInvocationException, and Cancelled set to True raises an
            ' InvalidOperationException.
            Me.RaiseExceptionIfNecessary
            ' Worked case: results holding r, a RespuestaConsultarCFDI, returns r. results(0) =
            ' Nothing returns Nothing. An empty array raises IndexOutOfRangeException, and an
            ' element of another type raises InvalidCastException.
            Return CType(Me.results(0),RespuestaConsultarCFDI)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrarCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Uses the same one-slot layout as the other args classes. Element 0 must be a
    ''' RespuestaTimbrado, or Nothing, for Result to succeed.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Stores a reference to the caller's array, not a copy. Changing that array's element 0
        ' after construction changes what Result later returns.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbrado
        Get
            ' Guard step: Result is unreachable for errored or cancelled completions, so a handler
            ' that skips the Error check sees the wrapped exception here.
            Me.RaiseExceptionIfNecessary
            ' The cast is explicit, so a mismatch fails here at run time with InvalidCastException
            ' rather than at compile time.
            Return CType(Me.results(0),RespuestaTimbrado)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrar3CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Pass-through to AsyncCompletedEventArgs. This class adds nothing to Error, Cancelled or
        ' UserState beyond what the base exposes.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbrado
        Get
            ' A timbrar3 handler reading e.Result inside a Try block sees
            ' TargetInvocationException for a failed call. The underlying exception is in its
            ' InnerException, and also in e.Error.
            Me.RaiseExceptionIfNecessary
            ' Returns the same RespuestaTimbrado type as timbrar, so the timbrar and timbrar3
            ' handlers can share code past this point.
            Return CType(Me.results(0),RespuestaTimbrado)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrarTFDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Filled once by the constructor and never reassigned, so repeated reads of Result return the
    ''' same object.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbrado
        Get
            ' Runs on every Result read, not just the first, so a failed completion throws each
            ' time Result is accessed.
            Me.RaiseExceptionIfNecessary
            ' If the service answered with an empty response element, element 0 may be Nothing.
            ' Result then returns Nothing, and callers dereferencing code or message get a
            ' NullReferenceException.
            Return CType(Me.results(0),RespuestaTimbrado)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrarConSelloCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' userState is whatever object the caller supplied when starting timbrarConSello. It is
        ' handed through untouched, so it may be Nothing.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbrado
        Get
            ' Cancellation is checked together with Error here. A cancelled call raises
            ' InvalidOperationException even if Error is Nothing.
            Me.RaiseExceptionIfNecessary
            ' A non-null result is a RespuestaTimbrado carrying three strings: code, message and
            ' data.
            Return CType(Me.results(0),RespuestaTimbrado)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrarJSONCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' The results array may be Nothing when the call failed. That does no harm here, because the
    ''' guard in Result throws before the array is indexed.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbrado
        Get
            ' With Error already set, this throw happens before results is touched, so a Nothing
            ' array never causes a NullReferenceException on the error path.
            Me.RaiseExceptionIfNecessary
            ' Only element 0 is meaningful. timbrarJSON yields a single RespuestaTimbrado.
            Return CType(Me.results(0),RespuestaTimbrado)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrarJSON2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Same constructor shape as every other args class in this file: the results array first, then
    ''' the three values forwarded to the base.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbrado
        Get
            ' Accessing e.Result on timbrarJSON2 args follows the same guard rule, so check
            ' e.Error first to avoid an exception inside the handler.
            Me.RaiseExceptionIfNecessary
            ' results(0) is cast, not converted, so a RespuestaTimbradoSP stored here would raise
            ' InvalidCastException despite having the same fields.
            Return CType(Me.results(0),RespuestaTimbrado)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrarJSON3CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Assignment order is irrelevant to the base state, because the base constructor has
        ' already run by this line.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbrado
        Get
            ' Throws for errors and cancellation. On success it falls through to the cast below.
            Me.RaiseExceptionIfNecessary
            ' Example: for a successful timbrarJSON3 completion with results holding one
            ' RespuestaTimbrado, Result returns that instance.
            Return CType(Me.results(0),RespuestaTimbrado)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrarTXTCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Declared with no fixed length. The array's size is set by whoever calls the Friend
    ''' constructor.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbrado
        Get
            ' Error takes precedence: when both Error and Cancelled are set, the base raises the
            ' wrapped Error rather than the cancellation exception.
            Me.RaiseExceptionIfNecessary
            ' Result for timbrarTXT is the same RespuestaTimbrado type as the XML and JSON
            ' variants, so one handler body can process all of them after the cast.
            Return CType(Me.results(0),RespuestaTimbrado)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrarTXT2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Forwarded values become read-only on the base class. Handlers cannot reset Error or
        ' Cancelled afterwards.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbrado
        Get
            Me.RaiseExceptionIfNecessary
            ' Empty array case: results of length zero makes this index throw
            ' IndexOutOfRangeException even when the call reported no error.
            Return CType(Me.results(0),RespuestaTimbrado)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrarTXT3CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Keeps the exception object as given. Error returns that same instance, and the Result
        ' path wraps it.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbrado
        Get
            Me.RaiseExceptionIfNecessary
            ' Each TXT variant reads only index 0, whatever else the constructor's array holds.
            Return CType(Me.results(0),RespuestaTimbrado)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class cancelarCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The four cancelar variants store their payload the same way as the timbrar ones, but element
    ''' 0 is expected to be a RespuestaCancelar.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaCancelar
        Get
            ' A cancelar call that failed in transport never yields a RespuestaCancelar. The
            ' handler must read e.Error instead.
            Me.RaiseExceptionIfNecessary
            ' All cancelar, cancelarPFX, cancelarRetencionCSD and cancelarSP args cast to this
            ' same RespuestaCancelar type.
            Return CType(Me.results(0),RespuestaCancelar)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class cancelar2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Built once per completed cancelar2 call, so each handler invocation receives its own args
    ''' and results.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaCancelar
        Get
            ' Guards every Result read. There is no cached flag that lets later reads skip the
            ' check.
            Me.RaiseExceptionIfNecessary
            ' Returns the element unchanged after the cast. No field of the RespuestaCancelar is
            ' inspected or validated here.
            Return CType(Me.results(0),RespuestaCancelar)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class cancelarPFXCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Only code in the same assembly can construct these args, so a handler always receives them
    ''' ready-built and cannot supply its own results.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaCancelar
        Get
            ' For cancelarPFX, a cancelled request throws InvalidOperationException here. Reading
            ' e.Cancelled first avoids that exception.
            Me.RaiseExceptionIfNecessary
            ' Success path: RespuestaCancelar with code, message and data as returned by the
            ' service, or Nothing if element 0 was empty.
            Return CType(Me.results(0),RespuestaCancelar)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class cancelarPFX2CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaCancelar
        Get
            ' cancelarPFX2 follows the same error-then-cast order. Reversing it would expose a
            ' stale or missing results(0) for failed calls.
            Me.RaiseExceptionIfNecessary
            ' A mismatched element type fails here, not in the constructor, because the
            ' constructor stores the array without checking it.
            Return CType(Me.results(0),RespuestaCancelar)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class consultarEstadoSATCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Expected to hold a RespuestaEstatusSAT at index 0 when consultarEstadoSAT completes.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaEstatusSAT
        Get
            ' If the call raised an exception, this line throws it wrapped, and the cast below
            ' never runs.
            Me.RaiseExceptionIfNecessary
            ' RespuestaEstatusSAT is distinct from the other response classes, even though its
            ' three fields have the same names and types.
            Return CType(Me.results(0),RespuestaEstatusSAT)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class consultarCreditosDisponiblesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Stores the array for consultarCreditosDisponibles. The base keeps the other three arguments.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaCreditos
        Get
            ' Same guard as every other Result getter in this file, so error handling written for
            ' one operation carries over to this one.
            Me.RaiseExceptionIfNecessary
            ' Casts element 0 to RespuestaCreditos. Nothing passes through as Nothing.
            Return CType(Me.results(0),RespuestaCreditos)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class consultarCfdisRelacionadosCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Forwarded order matters: exception, cancelled, userState match the base constructor's
    ''' parameters positionally.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaRelacionados
        Get
            ' Reading Result on consultarCfdisRelacionados args before the Error check moves the
            ' failure into the handler as a wrapped exception.
            Me.RaiseExceptionIfNecessary
            ' Returns RespuestaRelacionados from index 0. Extra array elements, if any, are
            ' ignored.
            Return CType(Me.results(0),RespuestaRelacionados)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class consultarAutorizacionesPendientesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Created for consultarAutorizacionesPendientes completions, with the same parameters as the
    ''' other constructors.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaPendientes
        Get
            ' The exception thrown here is a wrapper. The service-side or transport failure itself
            ' is available through e.Error.
            Me.RaiseExceptionIfNecessary
            ' Result is typed RespuestaPendientes. A caller must not expect RespuestaAutorizar
            ' here, even though both classes have the same fields.
            Return CType(Me.results(0),RespuestaPendientes)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class autorizarCancelacionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' autorizarCancelacion args carry the same four constructor inputs as every other class in
    ''' this file.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaAutorizar
        Get
            ' Throws on error or cancellation, so e.Result is only usable after the handler has
            ' checked e.Error Is Nothing and e.Cancelled is False.
            Me.RaiseExceptionIfNecessary
            ' The cast target is RespuestaAutorizar, the only args class in this file that returns
            ' it.
            Return CType(Me.results(0),RespuestaAutorizar)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrarRetencionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' timbrarRetencion args share the timbrar layout: one expected element, cast to
    ''' RespuestaTimbrado.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbrado
        Get
            ' A successful completion skips this throw, and Result goes straight to indexing
            ' results.
            Me.RaiseExceptionIfNecessary
            ' The same RespuestaTimbrado type as invoice-stamping results, so downstream code
            ' cannot tell the two apart by type alone.
            Return CType(Me.results(0),RespuestaTimbrado)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrarRetencionTFDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base stores userState for UserState, letting one handler serve several
        ' timbrarRetencionTFD calls and tell them apart.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbrado
        Get
            ' If Cancelled is True, this throws InvalidOperationException regardless of what
            ' results contains.
            Me.RaiseExceptionIfNecessary
            ' Returns results(0) as RespuestaTimbrado, or Nothing when that slot is empty.
            Return CType(Me.results(0),RespuestaTimbrado)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrarRetencionJSONCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Array kept by reference. Later mutation by the constructor's caller is visible through
        ' Result.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbrado
        Get
            ' The guard runs before any indexing, so failed timbrarRetencionJSON calls never reach
            ' the cast.
            Me.RaiseExceptionIfNecessary
            ' Same return type as timbrarRetencion and timbrarRetencionTFD.
            Return CType(Me.results(0),RespuestaTimbrado)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class cancelarRetencionCSDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Stores the results that cancelarRetencionCSD's Result later casts to RespuestaCancelar.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaCancelar
        Get
            Me.RaiseExceptionIfNecessary
            ' Shares RespuestaCancelar with the cancelar operations, so one result-handling
            ' routine can serve all of them.
            Return CType(Me.results(0),RespuestaCancelar)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class timbrarSPCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' timbrarSP args keep their results here. Only this class casts them to
        ' RespuestaTimbradoSP.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaTimbradoSP
        Get
            ' Error or cancellation stops the read here, before the RespuestaTimbradoSP cast.
            Me.RaiseExceptionIfNecessary
            ' A RespuestaTimbrado placed in results(0) would fail this cast, because the two
            ' classes are unrelated types.
            Return CType(Me.results(0),RespuestaTimbradoSP)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class cancelarSPCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' cancelarSP stores results the same way as the other cancel variants.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaCancelar
        Get
            Me.RaiseExceptionIfNecessary
            ' Returns RespuestaCancelar, unlike timbrarSP, which has its own SP response type.
            Return CType(Me.results(0),RespuestaCancelar)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class validarCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Last args class. validar completions use the same four-value construction as all the
        ' others.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaValidacion
        Get
            ' Throws for failed or cancelled validar calls, matching every other Result getter
            ' here.
            Me.RaiseExceptionIfNecessary
            ' Example: results holding v, a RespuestaValidacion, returns v. A completion with
            ' Error set never reaches this line.
            Return CType(Me.results(0),RespuestaValidacion)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ws_api")>  _
Partial Public Class RespuestaConsultarCFDI
    
    '''<remarks/>
    Public code As String
    
    '''<remarks/>
    Public message As String
    
    '''<remarks/>
    Public data As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ws_api")>  _
Partial Public Class RespuestaTimbrado
    
    '''<remarks/>
    Public code As String
    
    '''<remarks/>
    Public message As String
    
    '''<remarks/>
    Public data As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ws_api")>  _
Partial Public Class RespuestaCancelar
    
    '''<remarks/>
    Public code As String
    
    '''<remarks/>
    Public message As String
    
    '''<remarks/>
    Public data As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ws_api")>  _
Partial Public Class RespuestaEstatusSAT
    
    '''<remarks/>
    Public code As String
    
    '''<remarks/>
    Public message As String
    
    '''<remarks/>
    Public data As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ws_api")>  _
Partial Public Class RespuestaCreditos
    
    '''<remarks/>
    Public code As String
    
    '''<remarks/>
    Public message As String
    
    '''<remarks/>
    Public data As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ws_api")>  _
Partial Public Class RespuestaRelacionados
    
    '''<remarks/>
    Public code As String
    
    '''<remarks/>
    Public message As String
    
    '''<remarks/>
    Public data As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ws_api")>  _
Partial Public Class RespuestaPendientes
    
    '''<remarks/>
    Public code As String
    
    '''<remarks/>
    Public message As String
    
    '''<remarks/>
    Public data As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ws_api")>  _
Partial Public Class RespuestaAutorizar
    
    '''<remarks/>
    Public code As String
    
    '''<remarks/>
    Public message As String
    
    '''<remarks/>
    Public data As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ws_api")>  _
Partial Public Class RespuestaTimbradoSP
    
    '''<remarks/>
    Public code As String
    
    '''<remarks/>
    Public message As String
    
    '''<remarks/>
    Public data As String
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:ws_api")>  _
Partial Public Class RespuestaValidacion
    
    '''<remarks/>
    Public code As String
    
    '''<remarks/>
    Public message As String
    
    '''<remarks/>
    Public data As String
End Class
