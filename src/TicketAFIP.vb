''' <summary>
''' The tax agency's web services: an access ticket from the login service (WSAA), signed with the
''' downloaded certificate p12-cyravia.p12, then the taxpayer registry (padrón A5). The addresses,
''' the represented CUIT and the certificate's password are settings.
''' </summary>
Public Module TicketAFIP

    ''' <summary>
    ''' Token, Sign and Vencimiento hold the last access ticket for every call in this module.
    ''' PedirTicket fills them, and ObtenerDatosAFIP reuses them until Vencimiento.
    ''' </summary>
    Private Token As String
    Private Sign As String
    Private Vencimiento As Date

    ''' <summary>
    ''' The registry's answer for the CUIT, or Nothing when the registry does not answer.
    ''' </summary>
    Public Function ObtenerDatosAFIP(ByVal CUIT As Long) As ServiciosPadron5.personaReturn
        Try
            ' A ticket is requested only when none is held or the current one has expired.
            If Token = "" Or Now >= Vencimiento Then PedirTicket()
            Dim Respuesta As System.Xml.XmlDocument = LlamarServicio(My.Settings.ServicioPadron,
                "<a5:getPersona xmlns:a5=""http://a5.soap.ws.server.puc.sr/""><token>" & Token & "</token><sign>" & Sign &
                "</sign><cuitRepresentada>" & My.Settings.CuitRepresentada & "</cuitRepresentada><idPersona>" & CUIT & "</idPersona></a5:getPersona>")
            Dim Persona As New ServiciosPadron5.personaReturn
            Dim Datos As System.Xml.XmlNodeList = Respuesta.GetElementsByTagName("datosGenerales")
            ' An answer without datosGenerales returns a personaReturn whose datosGenerales is
            ' Nothing, while any failure returns Nothing itself.
            If Datos.Count > 0 Then
                Persona.datosGenerales = New ServiciosPadron5.datosGenerales With {.estadoClave = Datos(0)("estadoClave").InnerText}
            End If
            Return Persona
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Sub PedirTicket()
        ' uniqueId is the number of UTC seconds since 1970. The validity window runs from ten
        ' minutes before to ten minutes after now, so at 12:00 it spans 11:50 to 12:10.
        Dim Pedido As String = "<?xml version=""1.0"" encoding=""UTF-8""?><loginTicketRequest version=""1.0""><header><uniqueId>" &
            CLng((Date.UtcNow - #1/1/1970#).TotalSeconds) & "</uniqueId><generationTime>" & Now.AddMinutes(-10).ToString("s") &
            "</generationTime><expirationTime>" & Now.AddMinutes(10).ToString("s") & "</expirationTime></header><service>ws_sr_padron_a5</service></loginTicketRequest>"
        Dim Certificado As New System.Security.Cryptography.X509Certificates.X509Certificate2(
            System.IO.Path.Combine(Application.StartupPath, "p12-cyravia.p12"), My.Settings.ClaveCertificado)
        Dim Firma As New System.Security.Cryptography.Pkcs.SignedCms(New System.Security.Cryptography.Pkcs.ContentInfo(System.Text.Encoding.UTF8.GetBytes(Pedido)))
        ' The request is signed with the certificate, CMS-encoded with its content attached, and
        ' sent as base64 to the login service.
        Firma.ComputeSignature(New System.Security.Cryptography.Pkcs.CmsSigner(Certificado))
        Dim Respuesta As System.Xml.XmlDocument = LlamarServicio(My.Settings.ServicioLogin,
            "<wsaa:loginCms xmlns:wsaa=""http://wsaa.view.sua.dvadac.desein.afip.gov""><wsaa:in0>" & Convert.ToBase64String(Firma.Encode()) & "</wsaa:in0></wsaa:loginCms>")
        Dim Ticket As New System.Xml.XmlDocument
        ' loginCmsReturn carries the ticket as escaped XML text, so it is parsed a second time to
        ' reach token, sign and expirationTime.
        Ticket.LoadXml(Respuesta.GetElementsByTagName("loginCmsReturn")(0).InnerText)
        Token = Ticket.GetElementsByTagName("token")(0).InnerText
        Sign = Ticket.GetElementsByTagName("sign")(0).InnerText
        Vencimiento = Date.Parse(Ticket.GetElementsByTagName("expirationTime")(0).InnerText, System.Globalization.CultureInfo.InvariantCulture)
    End Sub

    Private Function LlamarServicio(ByVal Direccion As String, ByVal Cuerpo As String) As System.Xml.XmlDocument
        Using Cliente As New System.Net.WebClient
            Cliente.Headers(System.Net.HttpRequestHeader.ContentType) = "text/xml; charset=utf-8"
            ' SOAPAction is sent as an empty quoted string, and the body is wrapped in a SOAP 1.1
            ' envelope. An HTTP error or a malformed answer throws to the caller.
            Cliente.Headers("SOAPAction") = """"""
            Dim Respuesta As New System.Xml.XmlDocument
            Respuesta.LoadXml(Cliente.UploadString(Direccion,
                "<soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/""><soapenv:Body>" & Cuerpo & "</soapenv:Body></soapenv:Envelope>"))
            Return Respuesta
        End Using
    End Function

End Module
