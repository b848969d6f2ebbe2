''' <summary>
''' One test a job: each operation of ServicioTimbradoWS runs against the stand-in service, its
''' request sent over HTTP and its reply read into the Respuesta types.
''' </summary>
Public Class JobTests
    Implements IClassFixture(Of StandIn)

    ''' <summary>
    ''' Must equal the apikey that StandIn gives the service, because Despachar answers 401 to any
    ''' other key before it looks at the operation.
    ''' </summary>
    Private Const Key As String = StandIn.Key
    Private Const Issuer As String = "EKU9003173C9"
    Private Const Receiver As String = "XAXX010101000"
    Private ReadOnly client As ServicioTimbradoWS

    ''' <summary>
    ''' Through IClassFixture, xUnit hands every test in this class the same StandIn, so stamped
    ''' documents and spent credits carry over between tests. Tests therefore use fresh UUIDs or a
    ''' before value rather than absolute counts.
    ''' </summary>
    Public Sub New(ByVal standIn As StandIn)
        Me.client = New ServicioTimbradoWS() With {.Url = standIn.Url}
    End Sub

    ''' <summary>
    ''' Builds a CFDI 4.0 Comprobante with no Complemento, so the service appends one. With related
    ''' set, it adds a CfdiRelacionado naming that UUID, which the service records for
    ''' consultarCfdisRelacionados.
    ''' </summary>
    Private Shared Function Cfdi(ByVal total As String, Optional ByVal related As String = Nothing) As String
        Return "<cfdi:Comprobante xmlns:cfdi=""http://www.sat.gob.mx/cfd/4"" Version=""4.0"" Total=""" & total & """>" &
            If(related Is Nothing, "", "<cfdi:CfdiRelacionados TipoRelacion=""04""><cfdi:CfdiRelacionado UUID=""" & related & """/></cfdi:CfdiRelacionados>") &
            "<cfdi:Emisor Rfc=""" & Issuer & """/><cfdi:Receptor Rfc=""" & Receiver & """/></cfdi:Comprobante>"
    End Function

    Private Shared Function Base64(ByVal plain As String) As String
        Return Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(plain))
    End Function

    ''' <summary>Checks that a stamp succeeded and returns the TimbreFiscalDigital in its data.</summary>
    Private Shared Function Timbre(ByVal code As String, ByVal data As String) As XmlElement
        Assert.Equal("200", code)
        Dim document As New XmlDocument()
        document.LoadXml(data)
        Dim found As XmlNodeList = document.GetElementsByTagName("TimbreFiscalDigital", "http://www.sat.gob.mx/TimbreFiscalDigital")
        Assert.Equal(1, found.Count)
        Return CType(found(0), XmlElement)
    End Function

    Private Function Stamp(ByVal xml As String) As String
        Dim reply As RespuestaTimbrado = Me.client.timbrar(Key, xml)
        Return Timbre(reply.code, reply.data).GetAttribute("UUID")
    End Function

    ''' <summary>
    ''' The service looks a document up by uuid alone, so the fixed RFCs and total "500" serve
    ''' documents of any total, including the 1500.50 one.
    ''' </summary>
    Private Function State(ByVal uuid As String) As String
        Return Me.client.consultarEstadoSAT(Key, uuid, Issuer, Receiver, "500").data
    End Function

    <Fact>
    Public Sub StampsXmlDocuments()
        ' These three operations return the whole document, so the TFD must sit inside the
        ' Complemento that the service added under Comprobante.
        For Each reply As RespuestaTimbrado In {Me.client.timbrar(Key, Cfdi("100")), Me.client.timbrar3(Key, Cfdi("100")), Me.client.timbrarConSello(Key, Cfdi("100"), "keyPEM")}
            Dim tfd As XmlElement = Timbre(reply.code, reply.data)
            Assert.Equal("Complemento", tfd.ParentNode.LocalName)
            Assert.Equal("Comprobante", tfd.OwnerDocument.DocumentElement.LocalName)
            Assert.Equal("1.1", tfd.GetAttribute("Version"))
        Next
        Dim alone As RespuestaTimbrado = Me.client.timbrarTFD(Key, Cfdi("100"))
        Dim timbreAlone As XmlElement = Timbre(alone.code, alone.data)
        ' timbrarTFD ends in "TFD", so data is the timbre alone, which becomes the document
        ' element when parsed. The document is still stored, so its state reads Vigente.
        Assert.Same(timbreAlone.OwnerDocument.DocumentElement, timbreAlone)
        Assert.Equal("Vigente", Me.State(timbreAlone.GetAttribute("UUID")))

        ' An unterminated start tag makes LoadXml throw XmlException, which Timbrar turns into
        ' code 301 carrying the parser's message.
        Dim malformed As RespuestaTimbrado = Me.client.timbrar(Key, "<cfdi:Comprobante")
        Assert.Equal("301", malformed.code)
        Assert.False(String.IsNullOrEmpty(malformed.message))
    End Sub

    <Fact>
    Public Sub StampsJsonAndTxtLayouts()
        ' JSON and TXT payloads are only base64-decoded and stored, and the reply is a bare TFD.
        ' So consultarCFDI must give back exactly the plain text that was sent.
        Dim json As String = "{""Comprobante"":{""Total"":""100""}}"
        Dim txt As String = "COMPROBANTE|4.0|100"
        Dim stamps As (sent As String, reply As RespuestaTimbrado)() = {
            (json, Me.client.timbrarJSON(Key, Base64(json), "keyPEM", "cerPEM")),
            (json, Me.client.timbrarJSON2(Key, Base64(json), "keyPEM", "cerPEM", "1")),
            (json, Me.client.timbrarJSON3(Key, Base64(json), "keyPEM", "cerPEM")),
            (txt, Me.client.timbrarTXT(Key, Base64(txt), "keyPEM", "cerPEM")),
            (txt, Me.client.timbrarTXT2(Key, Base64(txt), "keyPEM", "cerPEM", "1", Base64("logo"))),
            (txt, Me.client.timbrarTXT3(Key, Base64(txt), "keyPEM", "cerPEM"))}
        For Each stamped In stamps
            Dim tfd As XmlElement = Timbre(stamped.reply.code, stamped.reply.data)
            Assert.Equal(stamped.sent, Me.client.consultarCFDI(Key, tfd.GetAttribute("UUID")).data)
        Next
    End Sub

    <Fact>
    Public Sub StampsAndCancelsWithholdingReceipts()
        ' The service finds Emisor by local name in any namespace, so Issuer matches on cancel.
        ' Total is absent here (MontoTotOperacion is another attribute), so the stored total stays
        ' 0 and cancellation completes at once.
        Dim retencion As String = "<retenciones:Retenciones xmlns:retenciones=""http://www.sat.gob.mx/esquemas/retencionpago/2"" Version=""2.0"">" &
            "<retenciones:Emisor Rfc=""" & Issuer & """/><retenciones:Totales MontoTotOperacion=""100""/></retenciones:Retenciones>"
        Dim whole As RespuestaTimbrado = Me.client.timbrarRetencion(Key, retencion)
        Dim tfd As XmlElement = Timbre(whole.code, whole.data)
        Assert.Equal("Retenciones", tfd.OwnerDocument.DocumentElement.LocalName)
        Dim alone As RespuestaTimbrado = Me.client.timbrarRetencionTFD(Key, retencion)
        Assert.Equal("TimbreFiscalDigital", Timbre(alone.code, alone.data).OwnerDocument.DocumentElement.LocalName)
        ' "{}" is never parsed as JSON, only base64-decoded, so this stamp still succeeds with
        ' code 200 and one TFD.
        Dim json As RespuestaTimbrado = Me.client.timbrarRetencionJSON(Key, Base64("{}"), "keyPEM", "cerPEM", "1")
        Timbre(json.code, json.data)

        Dim cancelled As RespuestaCancelar = Me.client.cancelarRetencionCSD(Key, "keyCSD", "cerCSD", "pass", Issuer, tfd.GetAttribute("UUID"), "02", "")
        Assert.Equal("200", cancelled.code)
        Assert.Equal("Cancelado", cancelled.data)
    End Sub

    <Fact>
    Public Sub StampsAndCancelsWithTimbrarSP()
        ' timbrarSP goes through the same XML path as timbrar, so its data is the whole document
        ' with the TFD inside.
        Dim stamped As RespuestaTimbradoSP = Me.client.timbrarSP(Key, Cfdi("100"))
        Dim uuid As String = Timbre(stamped.code, stamped.data).GetAttribute("UUID")
        Dim cancelled As RespuestaCancelar = Me.client.cancelarSP(Key, Issuer, uuid)
        Assert.Equal("200", cancelled.code)
        Assert.Equal("Cancelado", Me.State(uuid))
    End Sub

    <Fact>
    Public Sub CancelsWithCsdAndPfx()
        ' Each cancel gets a freshly stamped document of total 500, which is not over 1000, so the
        ' service marks it Cancelado immediately. Reusing one UUID would make the next cancel fail
        ' with 404, since it is no longer Vigente.
        Dim cancels As Func(Of String, RespuestaCancelar)() = {
            Function(uuid) Me.client.cancelar(Key, "keyCSD", "cerCSD", "pass", uuid, Issuer, Receiver, 500),
            Function(uuid) Me.client.cancelar2(Key, "keyCSD", "cerCSD", "pass", uuid, Issuer, Receiver, 500, "02", ""),
            Function(uuid) Me.client.cancelarPFX(Key, "filePFX", "pass", uuid, Issuer, Receiver, 500),
            Function(uuid) Me.client.cancelarPFX2(Key, "filePFX", "pass", uuid, Issuer, Receiver, 500, "02", "")}
        For Each cancel As Func(Of String, RespuestaCancelar) In cancels
            Dim uuid As String = Me.Stamp(Cfdi("500"))
            Assert.Equal("Vigente", Me.State(uuid))
            Dim reply As RespuestaCancelar = cancel(uuid)
            Assert.Equal("200", reply.code)
            Assert.Equal("Cancelado", reply.data)
            Assert.Equal("Cancelado", Me.State(uuid))
        Next
    End Sub

    <Fact>
    Public Sub CancellationOver1000WaitsForTheReceiver()
        ' 1500.50 parses as over 1000, so cancelling moves the document to "En proceso" rather
        ' than "Cancelado". It stays listed as pending until autorizarCancelacion answers.
        Dim uuid As String = Me.Stamp(Cfdi("1500.50"))
        Assert.Equal("En proceso", Me.client.cancelar2(Key, "keyCSD", "cerCSD", "pass", uuid, Issuer, Receiver, 1500.5, "02", "").data)
        ' The service joins pending UUIDs with a line feed, so splitting on ChrW(10) yields one
        ' UUID per entry.
        Assert.Contains(uuid, Me.client.consultarAutorizacionesPendientes(Key, "keyPEM", "cerPEM").data.Split(ChrW(10)))

        Dim answer As RespuestaAutorizar = Me.client.autorizarCancelacion(Key, "keyPEM", "cerPEM", uuid, "Aceptar")
        Assert.Equal("200", answer.code)
        Assert.Equal("Cancelado", Me.State(uuid))
        ' Guards against Nothing data before the substring check; after Aceptar the document is
        ' Cancelado and leaves the pending list.
        Assert.DoesNotContain(uuid, If(Me.client.consultarAutorizacionesPendientes(Key, "keyPEM", "cerPEM").data, ""))
    End Sub

    <Fact>
    Public Sub CreditsFallByOnePerStamp()
        ' Measured against the count just before, because the shared fixture's credits have
        ' already been spent by other tests in this class.
        Dim before As Integer = Integer.Parse(Me.client.consultarCreditosDisponibles(Key).data)
        Me.Stamp(Cfdi("100"))
        Assert.Equal(before - 1, Integer.Parse(Me.client.consultarCreditosDisponibles(Key).data))
    End Sub

    <Fact>
    Public Sub ConsultarCFDIReturnsTheStampedDocument()
        Dim stamped As RespuestaTimbrado = Me.client.timbrar(Key, Cfdi("100"))
        Dim found As RespuestaConsultarCFDI = Me.client.consultarCFDI(Key, Timbre(stamped.code, stamped.data).GetAttribute("UUID"))
        Assert.Equal("200", found.code)
        ' The stored xml is the OuterXml taken after the TFD was inserted, the same string timbrar
        ' returned. So the two must match character for character.
        Assert.Equal(stamped.data, found.data)
    End Sub

    <Fact>
    Public Sub ConsultarCfdisRelacionadosListsTheDocumentsThatNameIt()
        Dim original As String = Me.Stamp(Cfdi("100"))
        ' Only this freshly stamped substitute names original, and the service joins matching keys
        ' with a line feed. The data is therefore exactly the substitute's UUID with no separator.
        Dim substitute As String = Me.Stamp(Cfdi("100", original))
        Dim related As RespuestaRelacionados = Me.client.consultarCfdisRelacionados(Key, "keyPEM", "cerPEM", original, Issuer)
        Assert.Equal("200", related.code)
        Assert.Equal(substitute, related.data)
    End Sub

    <Fact>
    Public Sub ValidarTellsWellFormedFromMalformed()
        Assert.Equal("200", Me.client.validar(Key, Cfdi("100")).code)
        ' The start tag is never closed and the cfdi prefix is undeclared, so LoadXml throws
        ' XmlException, which validar reports as 301.
        Dim verdict As RespuestaValidacion = Me.client.validar(Key, "<cfdi:Comprobante>")
        Assert.Equal("301", verdict.code)
        Assert.False(String.IsNullOrEmpty(verdict.message))
    End Sub

    <Fact>
    Public Sub BeginEndFormReturnsTheReply()
        Dim uuid As String = Me.Stamp(Cfdi("100"))
        ' Passes no callback and no state. EndconsultarEstadoSAT waits for the reply and returns
        ' it, so the blocking and Begin/End forms reach the same operation.
        Dim pending As IAsyncResult = Me.client.BeginconsultarEstadoSAT(Key, uuid, Issuer, Receiver, "100", Nothing, Nothing)
        Assert.Equal("Vigente", Me.client.EndconsultarEstadoSAT(pending).data)
    End Sub

    <Fact>
    Public Async Function AsyncFormRaisesCompletedWithTheReply() As Task
        Dim completed As New TaskCompletionSource(Of timbrarCompletedEventArgs)()
        ' xUnit creates a new class instance per test, so this handler sits on a client no other
        ' test uses and is raised only by this call.
        AddHandler Me.client.timbrarCompleted, Sub(sender, e) completed.SetResult(e)
        Dim userState As New Object()
        ' The userState given to timbrarAsync comes back unchanged as args.UserState, which lets a
        ' caller tell concurrent calls apart.
        Me.client.timbrarAsync(Key, Cfdi("100"), userState)
        Dim args As timbrarCompletedEventArgs = Await Within(completed.Task)
        Assert.Null(args.Error)
        Assert.Same(userState, args.UserState)
        Assert.Equal("Vigente", Me.State(Timbre(args.Result.code, args.Result.data).GetAttribute("UUID")))
    End Function

    <Fact>
    Public Async Function CancelAsyncEndsAPendingCallAsCancelled() As Task
        ' A listener that never answers keeps the call pending until it is cancelled.
        Dim silent As New Sockets.TcpListener(IPAddress.Loopback, 0)
        ' Port 0 lets the system pick a free port. The listener accepts TCP connections but never
        ' reads or replies, so the HTTP request stays open.
        silent.Start()
        Try
            Dim pendingClient As New ServicioTimbradoWS() With {.Url = "http://127.0.0.1:" & CType(silent.LocalEndpoint, IPEndPoint).Port & "/ws/servicio.do"}
            Dim completed As New TaskCompletionSource(Of consultarCreditosDisponiblesCompletedEventArgs)()
            AddHandler pendingClient.consultarCreditosDisponiblesCompleted, Sub(sender, e) completed.SetResult(e)
            Dim userState As New Object()
            pendingClient.consultarCreditosDisponiblesAsync(Key, userState)
            ' Cancelling with the same userState identifies that pending call, so Completed is
            ' raised with Cancelled set rather than with a reply.
            pendingClient.CancelAsync(userState)
            Dim args As consultarCreditosDisponiblesCompletedEventArgs = Await Within(completed.Task)
            Assert.True(args.Cancelled)
            Assert.Same(userState, args.UserState)
        Finally
            ' Stopping in Finally releases the port even when an assertion above fails.
            silent.Stop()
        End Try
    End Function
End Class
