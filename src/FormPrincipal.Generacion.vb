Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Generates the loaded declaration: completes its Envios row with the totals and due dates,
    ''' and writes it as a PDF in the program's folder Declaraciones.
    ''' </summary>
    Private Sub ButtonGeneraDeclara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGeneraDeclara.Click
        ' The check runs before any transaction is opened, so a declaration with no employees
        ' leaves its Envios row and the Declaraciones folder untouched.
        style = MsgBoxStyle.OkOnly
        If DataGridViewDeclaras.RowCount = 0 Then
            msg = "La declaración no tiene empleados, no se generó"
            title = "Aviso de validación"
            MsgBox(msg, style, title)
            Exit Sub
        End If
        ' The Envios update runs in this transaction and is committed before the PDF is built, so
        ' the stored totals come first.
        myTrans = conn.BeginTransaction
        cmd = New SqlCeCommand("UPDATE Envios SET Vencimiento = @Vencimiento, Empleados = @Empleados, Afiliados = @Afiliados, " &
                               "TotalAporte = @TotalAporte, TotalCuota = @TotalCuota, TotalOtros = @TotalOtros, " &
                               "TotalIntereses = @TotalIntereses, TotalDeposito = @TotalDeposito, FechaGeneracion = @FechaGeneracion " &
                               "WHERE Empresa = @Empresa AND Periodo = @Periodo AND Tipo = @Tipo", conn)
        ' The due date is stored as an eight-digit text (year, month, day) rather than as a date
        ' value, while FechaGeneracion below is passed as a full date and time.
        cmd.Parameters.AddWithValue("@Vencimiento", Vencimiento1.ToString("yyyyMMdd"))
        ' The employee count is taken from the grid's rows, the same rows that
        ' EscribirDeclaracionPDF lists.
        cmd.Parameters.AddWithValue("@Empleados", DataGridViewDeclaras.RowCount)
        cmd.Parameters.AddWithValue("@Afiliados", CantidadAfiliados)
        ' Each total is rounded to two decimals before saving, and Math.Round's default rounding
        ' sends exact midpoints to the even digit.
        cmd.Parameters.AddWithValue("@TotalAporte", Math.Round(NumTotalAporte, 2))
        cmd.Parameters.AddWithValue("@TotalCuota", Math.Round(NumTotalCuotas, 2))
        cmd.Parameters.AddWithValue("@TotalOtros", Math.Round(NumTotalOtros, 2))
        cmd.Parameters.AddWithValue("@TotalIntereses", Math.Round(NumTotalIntereses, 2))
        cmd.Parameters.AddWithValue("@TotalDeposito", Math.Round(NumTotalDeposito, 2))
        cmd.Parameters.AddWithValue("@FechaGeneracion", Now)
        ' The WHERE clause's @Empresa, @Periodo and @Tipo are not added above, and the query needs
        ' them before ExecuteNonQuery.
        ParametrosDeclaracion(cmd)
        cmd.Transaction = myTrans
        ' An UPDATE that matches no row changes nothing and raises no error here.
        cmd.ExecuteNonQuery()
        ' CommitMode.Immediate flushes the change to the database file before the method
        ' continues.
        myTrans.Commit(CommitMode.Immediate)

        ' The name is "Declaracion <CUIT> <period> O.pdf" for an original or ends in "R.pdf"
        ' otherwise, so generating the same company, period and type again overwrites the earlier
        ' file.
        Dim Archivo As String = System.IO.Path.Combine(Application.StartupPath, "Declaraciones",
            "Declaracion " & LabelCUITGenera.Text & " " & MaskedTextBoxPeriodo.Text & " " & IIf(RadioButtonOriginal.Checked, "O", "R") & ".pdf")
        ' CreateDirectory does nothing when Declaraciones already exists.
        System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(Archivo))
        EscribirDeclaracionPDF(Archivo)
        msg = "La declaración se generó en " & Archivo
        title = "Aviso del sistema"
        MsgBox(msg, style, title)
    End Sub

    ''' <summary>
    ''' The declaration as the panel shows it: company, period and type, the employees' lines, the
    ''' totals, the due dates and the total to deposit.
    ''' </summary>
    Private Sub EscribirDeclaracionPDF(ByVal Archivo As String)
        ' The font settings are process-wide and are set only on the first call, so later
        ' documents reuse the FuentesPDF resolver.
        If GlobalFontSettings.FallbackFontResolver Is Nothing Then
            GlobalFontSettings.UseWindowsFontsUnderWindows = True
            GlobalFontSettings.FallbackFontResolver = New FuentesPDF
        End If
        Dim Documento As New PdfDocument
        Dim Titulo As New XFont("Arial", 14, XFontStyleEx.Bold)
        Dim Negrita As New XFont("Arial", 9, XFontStyleEx.Bold)
        Dim Fuente As New XFont("Arial", 9)
        Dim Pagina As PdfPage = Nothing
        Dim Grafico As XGraphics = Nothing
        Dim Y As Double
        ' These are x positions in points: the left edge for the first two texts of a line, and
        ' the right edge for the amounts from the third on.
        Dim Columnas As Double() = {40, 115, 330, 390, 450, 505, 560}

        ' Writes a line of texts at the columns' places, the amounts aligned to the right, on a
        ' new page when the page is full.
        Dim Escribir = Sub(Textos As String(), Letra As XFont)
                           ' Grafico is Nothing only on the first call, which opens the first
                           ' page; afterwards a page with a height of 842 points breaks once Y
                           ' passes 792, and Y restarts at 40.
                           If Grafico Is Nothing OrElse Y > Pagina.Height.Point - 50 Then
                               Pagina = Documento.AddPage()
                               Grafico = XGraphics.FromPdfPage(Pagina)
                               Y = 40
                           End If
                           For i As Integer = 0 To Textos.Length - 1
                               If i < 2 Then
                                   Grafico.DrawString(Textos(i), Letra, XBrushes.Black, New XRect(Columnas(i), Y, 300, 12), XStringFormats.TopLeft)
                               Else
                                   ' An amount is right-aligned in an 80-point box that ends at
                                   ' its column, so Aporte at 390 fills 310 to 390.
                                   Grafico.DrawString(Textos(i), Letra, XBrushes.Black, New XRect(Columnas(i) - 80, Y, 80, 12), XStringFormats.TopRight)
                               End If
                           Next
                           ' Each line advances 14 points for 12-point-high boxes, which leaves a
                           ' 2-point gap.
                           Y += 14
                       End Sub

        Escribir({"Declaración de aportes y cuotas"}, Titulo)
        ' Extra 8-point gaps separate the sections, but a gap is lost if the next line starts a
        ' new page.
        Y += 8
        Escribir({"Empresa: " & LabelDescripcionGenera.Text}, Negrita)
        Escribir({"CUIT: " & LabelCUITGenera.Text}, Fuente)
        ' The period text is split into its first four and next two characters, joined with a
        ' slash.
        Escribir({"Período: " & Mid(MaskedTextBoxPeriodo.Text, 1, 4) & "/" & Mid(MaskedTextBoxPeriodo.Text, 5, 2) & "    Tipo: " & IIf(RadioButtonOriginal.Checked, "Original", "Rectificativa")}, Fuente)
        Y += 8
        Escribir({"CUIL", "Apellido y nombre", "Remuneración", "Aporte", "Cuota", "Otros", "Intereses"}, Negrita)
        ' The grid's DataSource must be a DataTable with the columns read below.
        For Each Fila As DataRow In CType(DataGridViewDeclaras.DataSource, DataTable).Rows
            Escribir({Fila("CUIL"), Fila("Nombre"), FormatNumber(Fila("Remuneracion"), 2), FormatNumber(Fila("Aporte"), 2),
                      FormatNumber(Fila("Cuota"), 2), FormatNumber(Fila("Otros"), 2), FormatNumber(Fila("Intereses"), 2)}, Fuente)
        Next
        Y += 8
        ' The counts take the first 300-point box, and "Totales" is right-aligned under
        ' Remuneración so each total sits under its own column.
        Escribir({"Empleados: " & LabelEmpleadosDeclara.Text & "    Afiliados: " & LabelAfiliadosDeclara.Text, "", "Totales",
                  LabelTotalAporte.Text, LabelTotalCuota.Text, LabelTotalOtros.Text, LabelTotalIntereses.Text}, Negrita)
        Y += 8
        Escribir({"Vencimiento: " & LabelFechaVencimiento.Text & "    Vencimiento pago electrónico: " & LabelFechaPagoElectronico.Text}, Fuente)
        ' The second due date and its interest rate are printed only when that option is chosen.
        If RadioButtonSegundoVencimiento.Checked Then
            Escribir({"Segundo vencimiento: " & DateTimePickerSegundoVencimiento.Value.ToShortDateString() & "    Tasa de interés: " & LabelTasa.Text}, Fuente)
        End If
        Escribir({"Total a depositar: " & LabelTotalDeposito.Text}, Titulo)
        ' Save writes the file at Archivo.
        Documento.Save(Archivo)
    End Sub

End Class
