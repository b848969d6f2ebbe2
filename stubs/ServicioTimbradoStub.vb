' Stand-in for the online CFDI stamping service, used because that service cannot be reached
' here. It answers the SOAP requests of ServicioTimbradoWS over HTTP on this machine and keeps
' what it stamped in memory. It neither signs nor checks a signature, reports nothing to the tax
' authority, and does not turn the service's JSON or TXT layouts into a CFDI.

''' <summary>
''' The service itself: it listens on one prefix, accepts one apikey and spends one credit a stamp.
''' </summary>
Public Class Servicio
    Private Const SOAP As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const TFD As String = "http://www.sat.gob.mx/TimbreFiscalDigital"

    Private Class Documento
        Public xml As String
        Public rfcEmisor As String
        Public rfcReceptor As String
        Public total As Double
        Public estado As String = "Vigente"
        Public relacionados As New List(Of String)
    End Class

    Private ReadOnly listener As New HttpListener()
    Private ReadOnly apikey As String
    Private creditos As Integer
    Private ReadOnly documentos As New Dictionary(Of String, Documento)

    Public Sub New(ByVal prefijo As String, ByVal apikey As String, ByVal creditos As Integer)
        Me.listener.Prefixes.Add(prefijo)
        Me.apikey = apikey
        Me.creditos = creditos
    End Sub

    Public Sub Iniciar()
        Me.listener.Start()
        Dim hilo As New Thread(AddressOf Me.Atender)
        hilo.IsBackground = True
        hilo.Start()
    End Sub

    Public Sub Detener()
        Me.listener.Close()
    End Sub

    Private Sub Atender()
        Do
            Dim contexto As HttpListenerContext
            Try
                contexto = Me.listener.GetContext()
            Catch ex As Exception
                Return
            End Try
            Dim peticion As New XmlDocument()
            peticion.Load(contexto.Request.InputStream)
            Dim cuerpo As XmlElement = CType(peticion.GetElementsByTagName("Body", SOAP)(0), XmlElement)
            Dim operacion As XmlElement = cuerpo.ChildNodes.OfType(Of XmlElement)().First()
            Dim argumentos As New Dictionary(Of String, String)
            For Each argumento As XmlElement In operacion.ChildNodes.OfType(Of XmlElement)()
                argumentos(argumento.LocalName) = argumento.InnerText
            Next
            ' A request whose SOAPAction header names another operation than its body is refused.
            Dim accion As String = contexto.Request.Headers("SOAPAction").Trim(""""c)
            Dim respuesta As (code As String, message As String, data As String) = ("400", "SOAPAction no corresponde a la operación", "")
            SyncLock Me.documentos
                If accion.Substring(accion.IndexOf("#"c) + 1) = operacion.LocalName Then respuesta = Me.Despachar(operacion.LocalName, argumentos)
            End SyncLock
            Dim salida As Byte() = Sobre(operacion.LocalName, respuesta)
            contexto.Response.ContentType = "text/xml; charset=utf-8"
            contexto.Response.ContentLength64 = salida.Length
            contexto.Response.OutputStream.Write(salida, 0, salida.Length)
            contexto.Response.Close()
        Loop
    End Sub

    Private Function Despachar(ByVal operacion As String, ByVal argumentos As Dictionary(Of String, String)) As (String, String, String)
        If argumentos("apikey") <> Me.apikey Then Return ("401", "Apikey no válida", "")
        Select Case operacion
            Case "timbrar", "timbrar3", "timbrarTFD", "timbrarConSello", "timbrarRetencion", "timbrarRetencionTFD", "timbrarSP"
                Return Me.Timbrar(If(argumentos.ContainsKey("xml"), argumentos("xml"), argumentos("xmlCFDI")), True, operacion.EndsWith("TFD"))
            Case "timbrarJSON", "timbrarJSON2", "timbrarJSON3", "timbrarRetencionJSON"
                Return Me.Timbrar(argumentos("jsonB64"), False, True)
            Case "timbrarTXT", "timbrarTXT2", "timbrarTXT3"
                Return Me.Timbrar(argumentos("txtB64"), False, True)
            Case "cancelar", "cancelar2", "cancelarPFX", "cancelarPFX2", "cancelarRetencionCSD", "cancelarSP"
                Dim documento As Documento = Nothing
                If Not Me.documentos.TryGetValue(argumentos("uuid"), documento) OrElse documento.estado <> "Vigente" OrElse documento.rfcEmisor <> argumentos("rfcEmisor") Then
                    Return ("404", "UUID no encontrado, no vigente o de otro emisor", "")
                End If
                documento.estado = If(documento.total > 1000, "En proceso", "Cancelado")
                Return ("200", "Solicitud de cancelación recibida", documento.estado)
            Case "consultarEstadoSAT", "consultarCFDI"
                Dim documento As Documento = Nothing
                If Not Me.documentos.TryGetValue(argumentos("uuid"), documento) Then Return ("404", "UUID no encontrado", "")
                Return ("200", "Consulta realizada", If(operacion = "consultarCFDI", documento.xml, documento.estado))
            Case "consultarCreditosDisponibles"
                Return ("200", "Créditos disponibles", Me.creditos.ToString())
            Case "consultarCfdisRelacionados"
                Return ("200", "CFDI relacionados", String.Join(vbLf, From par In Me.documentos Where par.Value.relacionados.Contains(argumentos("uuid")) Select par.Key))
            Case "consultarAutorizacionesPendientes"
                Return ("200", "Cancelaciones pendientes", String.Join(vbLf, From par In Me.documentos Where par.Value.estado = "En proceso" Select par.Key))
            Case "autorizarCancelacion"
                Dim documento As Documento = Nothing
                If Not Me.documentos.TryGetValue(argumentos("uuid"), documento) OrElse documento.estado <> "En proceso" Then
                    Return ("404", "UUID sin cancelación pendiente", "")
                End If
                Select Case argumentos("respuesta")
                    Case "Aceptar"
                        documento.estado = "Cancelado"
                    Case "Rechazar"
                        documento.estado = "Vigente"
                    Case Else
                        Return ("301", "Respuesta no válida: use Aceptar o Rechazar", "")
                End Select
                Return ("200", "Respuesta registrada", documento.estado)
            Case "validar"
                Try
                    Dim documento As New XmlDocument()
                    documento.LoadXml(argumentos("xmlCFDI"))
                    Return ("200", "Documento bien formado", "")
                Catch ex As XmlException
                    Return ("301", ex.Message, "")
                End Try
        End Select
        Return ("404", "Operación desconocida", "")
    End Function

    ''' <summary>
    ''' Stamps an XML document, or keeps the base64 text of a JSON or TXT layout as it is, under a
    ''' new UUID, and spends one credit.
    ''' </summary>
    Private Function Timbrar(ByVal contenido As String, ByVal esXml As Boolean, ByVal soloTFD As Boolean) As (String, String, String)
        If Me.creditos <= 0 Then Return ("402", "Sin créditos disponibles", "")
        Dim nuevo As New Documento()
        Dim doc As New XmlDocument()
        Try
            If esXml Then
                doc.LoadXml(contenido)
                nuevo.xml = contenido
            Else
                nuevo.xml = System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(contenido))
            End If
        Catch ex As Exception When TypeOf ex Is XmlException OrElse TypeOf ex Is FormatException
            Return ("301", ex.Message, "")
        End Try
        Dim uuid As String = Guid.NewGuid().ToString().ToUpperInvariant()
        ' The stamp carries only Version, UUID and FechaTimbrado, while a TimbreFiscalDigital 1.1
        ' under the SAT standard also carries RfcProvCertif, SelloCFD, NoCertificadoSAT and
        ' SelloSAT; here GetAttribute on any of those returns an empty string.
        Dim timbre As XmlElement = doc.CreateElement("tfd", "TimbreFiscalDigital", TFD)
        timbre.SetAttribute("Version", "1.1")
        timbre.SetAttribute("UUID", uuid)
        timbre.SetAttribute("FechaTimbrado", DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss"))
        If esXml Then
            Dim raiz As XmlElement = doc.DocumentElement
            Dim complemento As XmlElement = raiz.ChildNodes.OfType(Of XmlElement)().FirstOrDefault(Function(e) e.LocalName = "Complemento")
            If complemento Is Nothing Then
                complemento = CType(raiz.AppendChild(doc.CreateElement(raiz.Prefix, "Complemento", raiz.NamespaceURI)), XmlElement)
            End If
            complemento.AppendChild(timbre)
            nuevo.xml = doc.OuterXml
            nuevo.rfcEmisor = Atributo(doc, "Emisor", "Rfc")
            nuevo.rfcReceptor = Atributo(doc, "Receptor", "Rfc")
            Double.TryParse(raiz.GetAttribute("Total"), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, nuevo.total)
            For Each relacionado As XmlNode In doc.SelectNodes("//*[local-name()='CfdiRelacionado']/@UUID")
                nuevo.relacionados.Add(relacionado.Value)
            Next
        End If
        Me.documentos(uuid) = nuevo
        Me.creditos -= 1
        Return ("200", "Comprobante timbrado", If(soloTFD, timbre.OuterXml, nuevo.xml))
    End Function

    Private Shared Function Atributo(ByVal doc As XmlDocument, ByVal elemento As String, ByVal nombre As String) As String
        Dim nodo As XmlNode = doc.SelectSingleNode("//*[local-name()='" & elemento & "']/@" & nombre)
        Return If(nodo Is Nothing, Nothing, nodo.Value)
    End Function

    ''' <summary>
    ''' The SOAP 1.1 reply: an rpc/encoded operationResponse element whose return part carries the
    ''' reply's code, message and data.
    ''' </summary>
    Private Shared Function Sobre(ByVal operacion As String, ByVal respuesta As (code As String, message As String, data As String)) As Byte()
        Dim memoria As New MemoryStream()
        Using escritor As XmlWriter = XmlWriter.Create(memoria, New XmlWriterSettings() With {.Encoding = New System.Text.UTF8Encoding(False)})
            escritor.WriteStartElement("soap", "Envelope", SOAP)
            escritor.WriteStartElement("soap", "Body", SOAP)
            escritor.WriteAttributeString("soap", "encodingStyle", SOAP, "http://schemas.xmlsoap.org/soap/encoding/")
            escritor.WriteStartElement("ws", operacion & "Response", "urn:ws_api")
            escritor.WriteStartElement("return")
            escritor.WriteElementString("code", respuesta.code)
            escritor.WriteElementString("message", respuesta.message)
            escritor.WriteElementString("data", respuesta.data)
        End Using
        Return memoria.ToArray()
    End Function
End Class

''' <summary>
''' Start: ServicioTimbradoStub.exe PREFIX APIKEY CREDITS, for example
''' http://127.0.0.1:8080/ws/ demo-key 20. Runs until stopped.
''' </summary>
Public Module Programa
    Public Sub Main(ByVal args As String())
        Dim servicio As New Servicio(args(0), args(1), Integer.Parse(args(2)))
        servicio.Iniciar()
        Console.WriteLine("Servicio de timbrado simulado en " & args(0))
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
