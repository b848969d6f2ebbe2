' An example caller of the library: it stamps a CFDI file, looks up its state, cancels it and
' looks again. Arguments: the service's Url, the apikey and the path of a CFDI XML file.
Module Ejemplo
    ''' <summary>True for a reply whose code is "200"; else prints its code and message.</summary>
    Private Function Correcto(ByVal code As String, ByVal message As String) As Boolean
        If code = "200" Then Return True
        Console.WriteLine("Error " & code & ": " & message)
        Return False
    End Function

    Private Function Atributo(ByVal cfdi As XmlDocument, ByVal elemento As String, ByVal espacio As String, ByVal nombre As String) As String
        Return CType(cfdi.GetElementsByTagName(elemento, espacio)(0), XmlElement).GetAttribute(nombre)
    End Function

    Public Function Main(ByVal args As String()) As Integer
        Dim cliente As New ServicioTimbradoWS() With {.Url = args(0)}
        Dim apikey As String = args(1)

        Dim creditos As RespuestaCreditos = cliente.consultarCreditosDisponibles(apikey)
        If Not Correcto(creditos.code, creditos.message) Then Return 1
        Console.WriteLine("Créditos disponibles: " & creditos.data)

        Dim timbrado As RespuestaTimbrado = cliente.timbrar(apikey, File.ReadAllText(args(2)))
        If Not Correcto(timbrado.code, timbrado.message) Then Return 1
        Console.WriteLine("Timbrado: " & timbrado.code & " " & timbrado.message)
        Dim cfdi As New XmlDocument()
        cfdi.LoadXml(timbrado.data)
        Dim uuid As String = Atributo(cfdi, "TimbreFiscalDigital", "http://www.sat.gob.mx/TimbreFiscalDigital", "UUID")
        Dim emisor As String = Atributo(cfdi, "Emisor", cfdi.DocumentElement.NamespaceURI, "Rfc")
        Dim receptor As String = Atributo(cfdi, "Receptor", cfdi.DocumentElement.NamespaceURI, "Rfc")
        Dim total As String = cfdi.DocumentElement.GetAttribute("Total")
        Console.WriteLine("UUID: " & uuid)

        Dim estado As RespuestaEstatusSAT = cliente.consultarEstadoSAT(apikey, uuid, emisor, receptor, total)
        If Not Correcto(estado.code, estado.message) Then Return 1
        Console.WriteLine("Estado: " & estado.data)

        ' The issuer's CSD key, certificate and password go where the empty strings stand.
        Dim cancelacion As RespuestaCancelar = cliente.cancelar2(apikey, "", "", "", uuid, emisor, receptor, Double.Parse(total, Globalization.CultureInfo.InvariantCulture), "02", "")
        If Not Correcto(cancelacion.code, cancelacion.message) Then Return 1
        Console.WriteLine("Cancelación: " & cancelacion.code & " " & cancelacion.message)

        estado = cliente.consultarEstadoSAT(apikey, uuid, emisor, receptor, total)
        If Not Correcto(estado.code, estado.message) Then Return 1
        Console.WriteLine("Estado: " & estado.data)
        Return 0
    End Function
End Module
