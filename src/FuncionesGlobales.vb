Public Module FuncionesGlobales

    Public conn As System.Data.SqlServerCe.SqlCeConnection
    Public msg As String
    Public style As MsgBoxStyle
    Public title As String
    Public Dir_Array() As String
    Public Xml_proxy As String
    Public Xml_Credentials_usr As String
    Public Xml_Credentials_pass As String
    Public PathDescargar As String = Application.StartupPath

    ''' <summary>
    ''' Downloads the file from the download server into PathDescargar, through the proxy that
    ''' ConectaELROTOR-Pna.xml names. A failed download leaves the file as it was.
    ''' </summary>
    Public Function BajarArchivo(ByVal Archivo As String) As Boolean
        Try
            Using Cliente As New System.Net.WebClient
                If Xml_proxy <> "" Then
                    Cliente.Proxy = New System.Net.WebProxy(Xml_proxy) With {
                        .Credentials = New System.Net.NetworkCredential(Xml_Credentials_usr, Xml_Credentials_pass)}
                End If
                Dim Datos As Byte() = Cliente.DownloadData(My.Settings.ServidorDescargas & Uri.EscapeDataString(Archivo))
                My.Computer.FileSystem.WriteAllBytes(System.IO.Path.Combine(PathDescargar, Archivo), Datos, False)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The number as SQL text, with a point as decimal separator whatever the culture.
    ''' </summary>
    Public Function ArreglaCommaWin(ByVal valor As Object) As String
        Return CDbl(valor).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Digits, either decimal separator and control keys pass; any other key returns 0.
    ''' </summary>
    Public Function SoloNumerosMoneda(ByVal KeyAscii As Short) As Short
        If Char.IsDigit(ChrW(KeyAscii)) Or KeyAscii = Asc(".") Or KeyAscii = Asc(",") Or KeyAscii < 32 Then
            Return KeyAscii
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Digits and control keys pass; any other key returns 0.
    ''' </summary>
    Public Function SoloNumerosCUI(ByVal KeyAscii As Short) As Short
        If Char.IsDigit(ChrW(KeyAscii)) Or KeyAscii < 32 Then
            Return KeyAscii
        End If
        Return 0
    End Function

    Public Function validar_Mail(ByVal sMail As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(sMail, "^[\w.+-]+@[\w-]+(\.[\w-]+)+$")
    End Function

End Module
