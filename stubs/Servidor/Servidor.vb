' Stand-in for the servers that JalroRix reaches, on this machine only: the download server of the
' program's support files, which serves whatever its folder Descargas holds.
Public Module Servidor

    Public Const Direccion As String = "http://127.0.0.1:8077/"

    Public Sub Main(ByVal args As String())
        Iniciar(Direccion, System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Descargas"))
        Console.WriteLine("Servidor en " & Direccion)
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Answers each request on its own background thread until the listener is closed.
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
        If Ruta.StartsWith("/descargas/") Then
            Dim Archivo As String = System.IO.Path.Combine(carpeta, System.IO.Path.GetFileName(Ruta))
            If System.IO.File.Exists(Archivo) Then
                Enviar(Pedido, 200, System.IO.File.ReadAllBytes(Archivo))
                Exit Sub
            End If
        End If
        Enviar(Pedido, 404, New Byte() {})
    End Sub

    Private Sub Enviar(ByVal Pedido As System.Net.HttpListenerContext, ByVal estado As Integer, ByVal datos As Byte())
        Pedido.Response.StatusCode = estado
        Pedido.Response.ContentLength64 = datos.Length
        Pedido.Response.OutputStream.Write(datos, 0, datos.Length)
        Pedido.Response.Close()
    End Sub

End Module
