' Stand-in for the servers that JalroRix reaches, on this machine only: the download server of the
' program's support files, which serves whatever its folder Descargas holds; the tax agency's
' login service (a plain stand-in: a well-formed signed login request gets a token and a sign);
' and the taxpayer registry's getPersona, answered from Padron.txt (CUIT;state;name lines; with
' no state, the registry gives the error instead of the general data) for the holders of a token
' that it issued.
Public Module Servidor

    Public Const Direccion As String = "http://127.0.0.1:8077/"
    Private ReadOnly Tickets As New System.Collections.Concurrent.ConcurrentDictionary(Of String, String)

    Public Sub Main(ByVal args As String())
        Iniciar(Direccion, AppDomain.CurrentDomain.BaseDirectory)
        Console.WriteLine("Servidor en " & Direccion)
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Answers the requests, on a background thread until the listener is closed, from the folder
    ''' that holds Descargas and Padron.txt.
    ''' </summary>
    Public Function Iniciar(ByVal prefijo As String, ByVal carpeta As String) As System.Net.HttpListener
        Dim Escucha As New System.Net.HttpListener
        Escucha.Prefixes.Add(prefijo)
        Escucha.Start()
        Dim Hilo As New System.Threading.Thread(
            Sub()
                Do
                    Dim Pedido As System.Net.HttpListenerContext
                    Try
                        Pedido = Escucha.GetContext()
                    Catch ex As Exception
                        Exit Do
                    End Try
                    Try
                        Responder(Pedido, carpeta)
                    Catch ex As Exception
                        Enviar(Pedido, 500, System.Text.Encoding.UTF8.GetBytes(ex.Message))
                    End Try
                Loop
            End Sub) With {.IsBackground = True}
        Hilo.Start()
        Return Escucha
    End Function

    Private Sub Responder(ByVal Pedido As System.Net.HttpListenerContext, ByVal carpeta As String)
        Dim Ruta As String = Uri.UnescapeDataString(Pedido.Request.Url.AbsolutePath)
        If Ruta = "/wsaa" Or Ruta = "/padron" Then
            Dim Sobre As New System.Xml.XmlDocument
            Sobre.Load(Pedido.Request.InputStream)
            Dim Cuerpo As String = If(Ruta = "/wsaa", Login(Sobre), Persona(Sobre, carpeta))
            Enviar(Pedido, If(Cuerpo.Contains("<soap:Fault>"), 500, 200), System.Text.Encoding.UTF8.GetBytes(
                "<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" & Cuerpo & "</soap:Body></soap:Envelope>"))
            Exit Sub
        End If
        If Ruta.StartsWith("/descargas/") Then
            Dim Archivo As String = System.IO.Path.Combine(carpeta, "Descargas", System.IO.Path.GetFileName(Ruta))
            If System.IO.File.Exists(Archivo) Then
                Enviar(Pedido, 200, System.IO.File.ReadAllBytes(Archivo))
                Exit Sub
            End If
        End If
        Enviar(Pedido, 404, New Byte() {})
    End Sub

    Private Function Valor(ByVal Sobre As System.Xml.XmlDocument, ByVal nombre As String) As String
        Dim Nodos As System.Xml.XmlNodeList = Sobre.GetElementsByTagName(nombre, "*")
        Return If(Nodos.Count > 0, Nodos(0).InnerText, "")
    End Function

    Private Function Falla(ByVal texto As String) As String
        Return "<soap:Fault><faultcode>soap:Server</faultcode><faultstring>" & System.Security.SecurityElement.Escape(texto) & "</faultstring></soap:Fault>"
    End Function

    ''' <summary>
    ''' loginCms: the signature of the CMS must hold, and its content must be a login ticket request.
    ''' </summary>
    Private Function Login(ByVal Sobre As System.Xml.XmlDocument) As String
        Dim Firma As New System.Security.Cryptography.Pkcs.SignedCms
        Try
            Firma.Decode(Convert.FromBase64String(Valor(Sobre, "in0")))
            Firma.CheckSignature(True)
        Catch ex As Exception
            Return Falla("cms.bad: " & ex.Message)
        End Try
        Dim Pedido As New System.Xml.XmlDocument
        Pedido.LoadXml(System.Text.Encoding.UTF8.GetString(Firma.ContentInfo.Content))
        If Pedido.DocumentElement.Name <> "loginTicketRequest" OrElse Valor(Pedido, "service") = "" Then Return Falla("xml.bad")
        Dim Token As String = Convert.ToBase64String(Guid.NewGuid().ToByteArray())
        Dim Sign As String = Convert.ToBase64String(Guid.NewGuid().ToByteArray())
        Tickets(Token) = Sign
        Dim Ticket As String = "<loginTicketResponse version=""1.0""><header><expirationTime>" & Date.Now.AddHours(12).ToString("s") &
            "</expirationTime></header><credentials><token>" & Token & "</token><sign>" & Sign & "</sign></credentials></loginTicketResponse>"
        Return "<loginCmsResponse><loginCmsReturn>" & System.Security.SecurityElement.Escape(Ticket) & "</loginCmsReturn></loginCmsResponse>"
    End Function

    ''' <summary>
    ''' getPersona: the CUIT's line in Padron.txt, for a token and sign that Login issued.
    ''' </summary>
    Private Function Persona(ByVal Sobre As System.Xml.XmlDocument, ByVal carpeta As String) As String
        Dim Sign As String = Nothing
        If Not Tickets.TryGetValue(Valor(Sobre, "token"), Sign) OrElse Sign <> Valor(Sobre, "sign") Then Return Falla("token.invalid")
        For Each Linea As String In System.IO.File.ReadAllLines(System.IO.Path.Combine(carpeta, "Padron.txt"))
            Dim Campos As String() = Linea.Split(";"c)
            If Campos(0) = Valor(Sobre, "idPersona") And Campos(1) = "" Then
                Return "<getPersonaResponse><personaReturn><errorConstancia><error>" & System.Security.SecurityElement.Escape(Campos(2)) &
                    "</error></errorConstancia></personaReturn></getPersonaResponse>"
            ElseIf Campos(0) = Valor(Sobre, "idPersona") Then
                Return "<getPersonaResponse><personaReturn><datosGenerales><estadoClave>" & Campos(1) & "</estadoClave><idPersona>" & Campos(0) &
                    "</idPersona><razonSocial>" & System.Security.SecurityElement.Escape(Campos(2)) & "</razonSocial></datosGenerales></personaReturn></getPersonaResponse>"
            End If
        Next
        Return Falla("No existe persona con ese Id")
    End Function

    Private Sub Enviar(ByVal Pedido As System.Net.HttpListenerContext, ByVal estado As Integer, ByVal datos As Byte())
        Pedido.Response.StatusCode = estado
        Pedido.Response.ContentLength64 = datos.Length
        Pedido.Response.OutputStream.Write(datos, 0, datos.Length)
        Pedido.Response.Close()
    End Sub

End Module
