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

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarJSONCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarJSONCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarRetencionCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarRetencionCompletedEventArgs)

''' <summary>
''' The withholding-receipt operations follow the same pattern as invoice stamping, with
''' separate handlers for the JSON and TFD forms.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarRetencionJSONCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarRetencionJSONCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarRetencionTFDCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarRetencionTFDCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarSPCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarSPCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarTFDCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarTFDCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarTXT2CompletedEventHandler(ByVal sender As Object, ByVal e As timbrarTXT2CompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarTXT3CompletedEventHandler(ByVal sender As Object, ByVal e As timbrarTXT3CompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub timbrarTXTCompletedEventHandler(ByVal sender As Object, ByVal e As timbrarTXTCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "4.0.30319.1")>  _
Public Delegate Sub validarCompletedEventHandler(ByVal sender As Object, ByVal e As validarCompletedEventArgs)
