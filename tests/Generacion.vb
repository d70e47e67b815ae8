''' <summary>
''' Generates the declaration of the period opened by Declaracion.AbrirPeriodo and checks what it
''' leaves behind: the row in Envios, the PDF file and the account statement. Generar loads amounts
''' for two employees, presses generate and returns the PDF path taken from the success message.
''' Every test that calls it therefore expects exactly one message from the click.
''' </summary>
Public Class Generacion

    Private Shared Function Generar(ByVal f As FormPrincipal) As String
        ' Aporte is 2000 + 1600 = 3600, cuota 3000 and otros 100, so the deposit is 3600 + 3000 +
        ' 100 = 6700, as the Envios row checks.
        Declaracion.CargarMontos(f, "100000", "2000", "3000", "100", "80000", "1600", "", "0")
        Mensajes.Clear()
        f.ButtonGeneraDeclara.PerformClick()
        Assert.Single(Mensajes)
        Assert.StartsWith("La declaración se generó en ", Mensajes(0))
        ' The path is whatever follows the fixed prefix of the message.
        Return Mensajes(0).Substring("La declaración se generó en ".Length)
    End Function

    <Fact>
    Public Sub GeneraElEnvioYElPdf()
        Dim f = Declaracion.AbrirPeriodo()
        Try
            Dim Archivo = Generar(f)
            Assert.Equal({"20261215|20000101|2|1|3600|3000|100|0|6700"},
                         Consultar("SELECT Vencimiento || '|' || SegundoVencimiento || '|' || Empleados || '|' || Afiliados || '|' || TotalAporte || '|' || TotalCuota || '|' || " &
                                   "TotalOtros || '|' || TotalIntereses || '|' || TotalDeposito AS Fila FROM Envios WHERE FechaGeneracion IS NOT NULL"))
            Dim Pdf = PdfSharp.Pdf.IO.PdfReader.Open(Archivo, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
            ' Each page's content streams are taken unfiltered and decoded with code page 1252,
            ' then joined, so the text the PDF writes can be searched as plain strings.
            Dim Texto = String.Concat(Pdf.Pages.Cast(Of PdfSharp.Pdf.PdfPage).SelectMany(
                Function(p) Enumerable.Range(0, p.Contents.Elements.Count).Select(
                    Function(i) Text.Encoding.GetEncoding(1252).GetString(p.Contents.Elements.GetDictionary(i).Stream.UnfilteredValue))))
            Assert.Contains("METALURGICA DEL LITORAL SA", Texto)
            Assert.Contains("2026/11", Texto)
            ' The total printed in the PDF must match the label shown on the form.
            Assert.Contains("Total a depositar: " & f.LabelTotalDeposito.Text, Texto)
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub DeclaracionVaciaNoSeGenera()
        Dim f = Declaracion.AbrirPeriodo()
        Try
            f.ButtonGeneraDeclara.PerformClick()
            ' Skip(1) leaves aside the first message recorded since the period was opened, and no
            ' generated row may exist.
            Assert.Equal({"La declaración no tiene empleados, no se generó"}, Mensajes.Skip(1))
            Assert.Empty(Consultar("SELECT Periodo AS Fila FROM Envios WHERE FechaGeneracion IS NOT NULL"))
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub EstadoDeCuentaListaLoGenerado()
        Dim f = Declaracion.AbrirPeriodo()
        Try
            Generar(f)
            ' This is the expected start of the statement row. The due date uses the current
            ' culture's short date and the amounts use FormatNumber with two decimals, as the grid
            ' formats them.
            Dim Linea = String.Join("|", {"2026/11", "Original", #12/15/2026#.ToShortDateString(), "", "2"}.Concat(
                        {3600, 3000, 100, 0, 6700}.Select(Function(m) FormatNumber(m, 2))))
            f.ButtonEstadoCuenta.PerformClick()
            Assert.Single(Ventanas)
            ' The row has more cells after these, hence the trailing '|' and StartsWith.
            Assert.StartsWith(Linea & "|", Ventanas(0))
            Ventanas.Clear()
            f.ButtonGeneraCierra.PerformClick()
            f.ButtonEmpresas.PerformClick()
            f.ComboBoxEmpresasEmpresas.SelectedIndex = 0
            ' The same row must also appear when the statement is opened from the companies panel.
            f.ButtonEstadoCuentaE.PerformClick()
            Assert.Single(Ventanas)
            Assert.StartsWith(Linea & "|", Ventanas(0))
        Finally
            Cerrar()
        End Try
    End Sub

End Class
