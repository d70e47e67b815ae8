Partial Public Class FormPrincipal
    Inherits System.Windows.Forms.Form

    'Valores de Dominios para la declaración
    Dim PorcentajeAporte As Decimal
    ''' <summary>
    ''' Like PorcentajeAporte, this is a percentage, not a fraction: TextBoxRemuneracion_LostFocus
    ''' divides it by 100, so a stored 3 turns a remuneration of 1,000.00 into 30.00.
    ''' </summary>
    Dim PorcentajeCuota As Decimal
    ''' <summary>
    ''' These are days of the month after the period. BuscarVencimientos passes them to DateSerial,
    ''' which rolls a day past the month's end into the next month, so 31 in a 30-day month lands on
    ''' the first of the following one.
    ''' </summary>
    Dim DiaVencimiento As Integer
    Dim DiaPagoElectronico As Integer

    'Carga manual: los empleados activos de la empresa y el que se muestra
    Dim EmpleadosCarga As DataTable
    ''' <summary>
    ''' Index into EmpleadosCarga of the employee on screen. ButtonGrabaAportes_Click advances it
    ''' and MostrarEmpleadoCarga reads it, so it must be below the row count whenever
    ''' MostrarEmpleadoCarga runs.
    ''' </summary>
    Dim PosicionCarga As Integer

    ''' <summary>
    ''' The keys of the declaration loaded: the company, the period and the type chosen.
    ''' </summary>
    Private Sub ParametrosDeclaracion(ByVal Comando As SqlCeCommand)
        ' Every declaration query names its parameters @Empresa, @Periodo and @Tipo, so a command
        ' built with this helper must use exactly those names. The type is 'O' for Original and
        ' 'R' otherwise, the same codes the import and SacaIntereses write.
        Comando.Parameters.AddWithValue("@Empresa", IdEmpresa)
        Comando.Parameters.AddWithValue("@Periodo", MaskedTextBoxPeriodo.Text)
        Comando.Parameters.AddWithValue("@Tipo", IIf(RadioButtonOriginal.Checked, "O", "R"))
    End Sub

    Private Function DatoNumerico(ByVal IdDominio As String) As Decimal
        cmd = New SqlCeCommand("SELECT DatoNumerico FROM Dominios WHERE IdDominio = @IdDominio", conn)
        cmd.Parameters.AddWithValue("@IdDominio", IdDominio)
        rdr = cmd.ExecuteReader
        ' A missing Dominios row gives 0. For example, a missing VTODIA leaves DiaVencimiento at
        ' 0, and DateSerial with day 0 yields the last day of the period's own month.
        Return If(rdr.Read, CDec(rdr("DatoNumerico")), 0)
    End Function

    ''' <summary>
    ''' The declaration panel at rest: no company chosen, no period loaded, and the values that
    ''' the declaration takes from Dominios.
    ''' </summary>
    Private Sub PreparaGroupBoxGenerar()
        ' The tab is disabled before the radio buttons are set below, so
        ' RadioButtonOriginal_CheckedChanged sees it off and does not reload the grid for a period
        ' that is being cleared.
        TabControlGenerar.Enabled = False
        LlenarComboEmpresas(ComboBoxEmpresasGenera)
        IdEmpresa = Nothing
        LabelCUITGenera.Visible = False
        LabelDescripcionGenera.Visible = False
        ' Excluding literals makes Text hold only the digits. BuscarVencimientos slices them by
        ' position, four for the year and two for the month, and the queries store them as
        ' Periodo.
        MaskedTextBoxPeriodo.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
        MaskedTextBoxPeriodo.Text = ""
        RadioButtonOriginal.Checked = True
        RadioButtonPrimerVencimiento.Checked = True
        DateTimePickerSegundoVencimiento.Enabled = False
        CheckBoxCalculaPorcentaje.Checked = CalculaPorcentaje
        ' The Dominios values are read again on every reset, so changes to them take effect the
        ' next time this panel is prepared.
        DiaVencimiento = DatoNumerico("VTODIA")
        DiaPagoElectronico = DatoNumerico("VTOPEL")
        ' TasaInteres is the monthly percentage CalcularIntereses applies. MinimoControl is the
        ' minimum cuota enforced when the cuota box loses focus.
        TasaInteres = DatoNumerico("TASINT")
        MinimoControl = DatoNumerico("MINCUO")
        PorcentajeAporte = DatoNumerico("PORAPO")
        PorcentajeCuota = DatoNumerico("PORCUO")
        DataGridViewDeclaras.DataSource = Nothing
        PanelGrabar.Visible = False
        PanelEstructuraBejerman.Visible = False
        PanelCopiaPeriodo.Visible = False
        PanelOpciones.Visible = True
        ' Generating stays off until CargarGrillaDeclara has loaded a declaration.
        ButtonGeneraDeclara.Enabled = False
    End Sub

    Private Sub ComboBoxEmpresasGenera_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEmpresasGenera.SelectedIndexChanged
        ' ButtonCancelarGenera_Click holds IniciaGroupGenerar true through the reset, so selection
        ' changes raised during it load no company. A negative index means nothing is selected.
        If IniciaGroupGenerar Or ComboBoxEmpresasGenera.SelectedIndex < 0 Then Exit Sub
        Dim Empresa As DataRowView = ComboBoxEmpresasGenera.SelectedItem
        ' IdEmpresa is kept as text and passed to every declaration query until the next reset
        ' sets it to Nothing.
        IdEmpresa = CStr(Empresa("IdEmpresa"))
        LabelCUITGenera.Text = Empresa("CUIT")
        LabelDescripcionGenera.Text = Empresa("Descripcion")
        LabelCUITGenera.Visible = True
        LabelDescripcionGenera.Visible = True
        CargarPeriodo()
        MaskedTextBoxPeriodo.Focus()
    End Sub

    ''' <summary>
    ''' Loads the declaration of the chosen company for the period typed and the type chosen.
    ''' </summary>
    Private Sub CargarPeriodo()
        ' This needs both a company and a full period mask. The grid then loads only if
        ' BuscarVencimientos accepted the month, since that method is what enables the tab.
        If ComboBoxEmpresasGenera.SelectedIndex < 0 Or Not MaskedTextBoxPeriodo.MaskCompleted Then Exit Sub
        BuscarVencimientos()
        If TabControlGenerar.Enabled Then CargarGrillaDeclara()
    End Sub

    Private Sub MaskedTextBoxPeriodo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MaskedTextBoxPeriodo.KeyPress
        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = SoloNumerosCUI(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If
        ' Enter loads the period at once. Moving focus to the type buttons then raises LostFocus,
        ' which runs CargarPeriodo again.
        If e.KeyChar = vbCr Then
            CargarPeriodo()
            RadioButtonOriginal.Focus()
        End If
    End Sub

    Private Sub MaskedTextBoxPeriodo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MaskedTextBoxPeriodo.LostFocus
        CargarPeriodo()
    End Sub

    Private Sub RadioButtonOriginal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonOriginal.CheckedChanged, RadioButtonRectificativa.CheckedChanged
        ' Both buttons raise CheckedChanged on a switch, one unchecking and one checking. Only the
        ' one that became checked reloads, so each switch loads the grid once, and only after a
        ' period has been accepted.
        If CType(sender, RadioButton).Checked And TabControlGenerar.Enabled Then CargarGrillaDeclara()
    End Sub

    ''' <summary>
    ''' The period's due dates: the first and the electronic payment's fall on their Dominios days
    ''' of the month after the period. The second due date starts at the first.
    ''' </summary>
    Private Sub BuscarVencimientos()
        Dim Anio As Integer = Val(Mid(MaskedTextBoxPeriodo.Text, 1, 4))
        Dim Mes As Integer = Val(Mid(MaskedTextBoxPeriodo.Text, 5, 2))
        ' Only the month is validated, so a month of 00 or 13 stops here with the tab disabled,
        ' while the year is taken as typed.
        If Mes < 1 Or Mes > 12 Then
            TabControlGenerar.Enabled = False
            msg = "Verifique el período, el mes va de 01 a 12"
            style = MsgBoxStyle.OkOnly
            title = "Aviso de validación"
            MsgBox(msg, style, title)
            Exit Sub
        End If
        ' CargandoVencimientos keeps the picker assignment below from computing interest in
        ' DateTimePickerSegundoVencimiento_ValueChanged.
        CargandoVencimientos = True
        FechaPeriodo = DateSerial(Anio, Mes, 1)
        ' Mes + 1 may be 13, which DateSerial carries into January of the next year, so a period
        ' ending in 12 gets its due dates in the following year.
        Vencimiento1 = DateSerial(Anio, Mes + 1, DiaVencimiento)
        Vencimiento2 = DateSerial(Anio, Mes + 1, DiaPagoElectronico)
        VencimientoOriginal = Vencimiento1
        ' This label is later parsed back with DateValue in the same culture, so the first due
        ' date shown here is the one interest days are counted from.
        LabelFechaVencimiento.Text = Vencimiento1.ToShortDateString()
        LabelFechaPagoElectronico.Text = Vencimiento2.ToShortDateString()
        LabelTasa.Text = Format(TasaInteres, "0.00") & " %"
        LabelTasa.Visible = True
        ' The picker restarts at the first due date each time a period is accepted, so a second
        ' date picked for another period is not carried over.
        DateTimePickerSegundoVencimiento.Value = Vencimiento1
        TabControlGenerar.Enabled = True
        CargandoVencimientos = False
    End Sub

    ''' <summary>
    ''' The declared employees of the company for the period and type, their counts and totals,
    ''' and the due date that the declaration's Envios row holds; the row is made when missing.
    ''' </summary>
    Private Sub CargarGrillaDeclara()
        ' While this flag is set, the picker assignment at the end starts no interest calculation,
        ' and the Click logic that clears interest is held off as well.
        CargandoGrillaDeclara = True
        cmd = New SqlCeCommand("SELECT SegundoVencimiento FROM Envios WHERE Empresa = @Empresa AND Periodo = @Periodo AND Tipo = @Tipo", conn)
        ParametrosDeclaracion(cmd)
        rdr = cmd.ExecuteReader
        ' This default matches the value inserted for a missing Envios row. The two must stay
        ' equal so that a new row and a read row are shown the same way below.
        Dim SegundoVencimiento As String = "20000101"
        If rdr.Read Then
            SegundoVencimiento = rdr("SegundoVencimiento")
        Else
            ' Every declaration that loads gets an Envios row, so the updates in CalcularIntereses
            ' and SacaIntereses have a row to change afterwards.
            cmd = New SqlCeCommand("INSERT INTO Envios ( Empresa, Periodo, Tipo, SegundoVencimiento ) VALUES ( @Empresa, @Periodo, @Tipo, '20000101' )", conn)
            ParametrosDeclaracion(cmd)
            cmd.ExecuteNonQuery()
        End If

        Dim Declaras As New DataTable
        cmd = New SqlCeCommand("SELECT e.CUIL, e.Nombre, e.Afiliado, d.Remuneracion, d.Aporte, d.Cuota, d.Otros, d.Intereses " &
                               "FROM Declaras d INNER JOIN Empleados e ON e.IdEmpleado = d.Empleado " &
                               "WHERE d.Empresa = @Empresa AND d.Periodo = @Periodo AND d.Tipo = @Tipo ORDER BY e.Nombre", conn)
        ParametrosDeclaracion(cmd)
        Dim Adaptador As New SqlCeDataAdapter(cmd)
        Adaptador.Fill(Declaras)
        DataGridViewDeclaras.DataSource = Declaras
        For Each Columna As String In {"Remuneracion", "Aporte", "Cuota", "Otros", "Intereses"}
            DataGridViewDeclaras.Columns(Columna).DefaultCellStyle.Format = "N2"
            DataGridViewDeclaras.Columns(Columna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next

        ' Totals are recomputed from the rows on each load. For example, two rows with aporte 100
        ' and 50, cuota 20 and 0, no otros, and intereses 3 and 0 give a deposit of 173.
        NumTotalAporte = 0
        NumTotalCuotas = 0
        NumTotalOtros = 0
        NumTotalIntereses = 0
        CantidadAfiliados = 0
        For Each Fila As DataRow In Declaras.Rows
            NumTotalAporte += CDbl(Fila("Aporte"))
            NumTotalCuotas += CDbl(Fila("Cuota"))
            NumTotalOtros += CDbl(Fila("Otros"))
            NumTotalIntereses += CDbl(Fila("Intereses"))
            ' An employee counts as an affiliate only when Afiliado is exactly "S".
            If Fila("Afiliado") = "S" Then CantidadAfiliados += 1
        Next
        NumTotalDeposito = NumTotalAporte + NumTotalCuotas + NumTotalOtros + NumTotalIntereses
        LabelEmpleadosDeclara.Text = Declaras.Rows.Count
        LabelAfiliadosDeclara.Text = CantidadAfiliados
        LabelTotalAporte.Text = FormatNumber(NumTotalAporte, 2)
        LabelTotalCuota.Text = FormatNumber(NumTotalCuotas, 2)
        LabelTotalOtros.Text = FormatNumber(NumTotalOtros, 2)
        LabelTotalIntereses.Text = FormatNumber(NumTotalIntereses, 2)
        LabelTotalDeposito.Text = FormatNumber(NumTotalDeposito, 2)

        ' Only a stored date later than the first due date selects the second due date. Any other
        ' value selects the first, which is how an Envios row without a second due date is shown.
        Vencimiento3 = Date.ParseExact(SegundoVencimiento, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
        If Vencimiento3 > Vencimiento1 Then
            RadioButtonSegundoVencimiento.Checked = True
            DateTimePickerSegundoVencimiento.Value = Vencimiento3
        Else
            RadioButtonPrimerVencimiento.Checked = True
            DateTimePickerSegundoVencimiento.Value = Vencimiento1
        End If
        ' Setting Checked in code raises no Click, so the enabling that the Click handler would do
        ' is repeated here by hand.
        LabelFechaVencimiento.Enabled = RadioButtonPrimerVencimiento.Checked
        DateTimePickerSegundoVencimiento.Enabled = RadioButtonSegundoVencimiento.Checked
        ButtonGeneraDeclara.Enabled = True
        CargandoGrillaDeclara = False
    End Sub

    ''' <summary>
    ''' Puts on each declared row the interest of paying at the picked second due date: the
    ''' monthly rate TasaInteres on aporte, cuota and otros, for the days past the first due date.
    ''' Records the date in Envios; SacaIntereses takes both back.
    ''' </summary>
    Private Sub CalcularIntereses()
        ' Dias is at least 1, since both callers run this only when the picked date is later than
        ' the first due date.
        Dim Dias As Long = DateDiff(DateInterval.Day, DateValue(LabelFechaVencimiento.Text), DateTimePickerSegundoVencimiento.Value.Date)
        myTrans = conn.BeginTransaction
        cmd = New SqlCeCommand("UPDATE Declaras SET Intereses = ROUND((Aporte + Cuota + Otros) * @Factor, 2) " &
                               "WHERE Periodo = @Periodo AND Tipo = @Tipo AND Empresa = @Empresa", conn)
        ' This is simple interest over a 30-day month. TasaInteres 3 and 15 days give 3 / 100 / 30
        ' * 15 = 0.015, so a row with aporte 100, cuota 20 and otros 0 gets ROUND(120 * 0.015, 2)
        ' = 1.80. Intereses is recomputed from the base each time, so a new date replaces the
        ' interest rather than adding to it.
        cmd.Parameters.AddWithValue("@Factor", TasaInteres / 100 / 30 * Dias)
        ParametrosDeclaracion(cmd)
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()
        ' The date goes into Envios in the same transaction as the interest, so the reload below
        ' finds both the amounts and the date that selects the second due date.
        cmd = New SqlCeCommand("UPDATE Envios SET SegundoVencimiento = @SegundoVencimiento " &
                               "WHERE Empresa = @Empresa AND Periodo = @Periodo AND Tipo = @Tipo", conn)
        cmd.Parameters.AddWithValue("@SegundoVencimiento", DateTimePickerSegundoVencimiento.Value.ToString("yyyyMMdd"))
        ParametrosDeclaracion(cmd)
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()
        myTrans.Commit(CommitMode.Immediate)
        ' The reload runs under CargandoGrillaDeclara, so setting the picker to the stored date
        ' does not bring this method back.
        CargarGrillaDeclara()
    End Sub

    ''' <summary>
    ''' A second due date picked later than the first puts its interest on the declaration, as
    ''' choosing the second due date does; CambiaSegundoVenc keeps the date set while
    ''' CalcularIntereses runs from starting it again.
    ''' </summary>
    Private Sub DateTimePickerSegundoVencimiento_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerSegundoVencimiento.ValueChanged
        ' This skips changes made in code: during CalcularIntereses, during a grid load or
        ' BuscarVencimientos, and while the first due date is selected. An equal date changes
        ' nothing.
        If CambiaSegundoVenc Or CargandoGrillaDeclara Or CargandoVencimientos Or Not RadioButtonSegundoVencimiento.Checked Then Exit Sub
        If DateTimePickerSegundoVencimiento.Value.Date > DateValue(LabelFechaVencimiento.Text) Then
            CambiaSegundoVenc = True
            CalcularIntereses()
            CambiaSegundoVenc = False
        End If
    End Sub

    ''' <summary>
    ''' Carga Manual: the company's active employees, one at a time, for their amounts.
    ''' </summary>
    Private Sub ButtonGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabar.Click
        EmpleadosCarga = New DataTable
        ' Only active employees are offered, in name order. The list is a snapshot taken here, so
        ' an employee activated later appears only the next time this button is pressed.
        cmd = New SqlCeCommand("SELECT IdEmpleado, CUIL, Afiliado FROM Empleados WHERE Empresa = @Empresa AND Activo = 'S' ORDER BY Nombre", conn)
        cmd.Parameters.AddWithValue("@Empresa", IdEmpresa)
        Dim Adaptador As New SqlCeDataAdapter(cmd)
        Adaptador.Fill(EmpleadosCarga)
        If EmpleadosCarga.Rows.Count = 0 Then
            msg = "La empresa no tiene empleados activos"
            style = MsgBoxStyle.OkOnly
            title = "Aviso de validación"
            MsgBox(msg, style, title)
            Exit Sub
        End If
        PanelOpciones.Visible = False
        PanelGrabar.Visible = True
        ' Loading starts at the first employee. An empty list returns earlier, so
        ' MostrarEmpleadoCarga always has a row at index 0.
        PosicionCarga = 0
        MostrarEmpleadoCarga()
    End Sub

    Private Sub MostrarEmpleadoCarga()
        Dim Empleado As DataRow = EmpleadosCarga.Rows(PosicionCarga)
        ' ButtonGrabaAportes_Click saves under this shared IdEmpleado, so it must be set before
        ' that button is pressed.
        IdEmpleado = Empleado("IdEmpleado")
        LabelCUILGenera.Text = Empleado("CUIL")
        TextBoxRemuneracion.Text = ""
        TextBoxAporte.Text = ""
        TextBoxCuota.Text = ""
        TextBoxOtrosConceptos.Text = ""
        ' Only an affiliate pays the cuota.
        TextBoxCuota.Enabled = Empleado("Afiliado") = "S"
        ' Clearing the exception box turns the minimum-cuota check in TextBoxCuota_LostFocus back
        ' on for each new employee.
        CheckBoxExcepcion.Checked = False
        TextBoxRemuneracion.Focus()
    End Sub

    Private Function Importe(ByVal Caja As TextBox) As Decimal
        ' Empty or non-numeric text counts as 0, which is what a disabled, cleared cuota box
        ' saves. Formatted text such as 12,345.60 still converts under the culture whose
        ' separators FormatNumber used.
        Return If(IsNumeric(Caja.Text), CDec(Caja.Text), 0)
    End Function

    ''' <summary>
    ''' Saves the amounts of the employee shown in place of any the period held, and shows the next.
    ''' </summary>
    Private Sub ButtonGrabaAportes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGrabaAportes.Click
        ' The employee's row is deleted first, so saving the same employee again replaces the
        ' amounts instead of adding a second row. Both steps commit together.
        myTrans = conn.BeginTransaction
        cmd = New SqlCeCommand("DELETE FROM Declaras WHERE Periodo = @Periodo AND Tipo = @Tipo AND Empresa = @Empresa AND Empleado = @Empleado", conn)
        ParametrosDeclaracion(cmd)
        cmd.Parameters.AddWithValue("@Empleado", IdEmpleado)
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()
        ' New rows carry no interest whatever due date is selected. Only CalcularIntereses puts
        ' interest on them.
        cmd = New SqlCeCommand("INSERT INTO Declaras ( Periodo, Tipo, Empresa, Empleado, Remuneracion, Aporte, Cuota, Otros, Intereses ) " &
                               "VALUES ( @Periodo, @Tipo, @Empresa, @Empleado, @Remuneracion, @Aporte, @Cuota, @Otros, 0 )", conn)
        ParametrosDeclaracion(cmd)
        cmd.Parameters.AddWithValue("@Empleado", IdEmpleado)
        cmd.Parameters.AddWithValue("@Remuneracion", Importe(TextBoxRemuneracion))
        cmd.Parameters.AddWithValue("@Aporte", Importe(TextBoxAporte))
        cmd.Parameters.AddWithValue("@Cuota", Importe(TextBoxCuota))
        cmd.Parameters.AddWithValue("@Otros", Importe(TextBoxOtrosConceptos))
        cmd.Transaction = myTrans
        cmd.ExecuteNonQuery()
        myTrans.Commit(CommitMode.Immediate)
        ' After the last employee the options panel returns. The grid reloads after every save, so
        ' the totals follow each entry.
        PosicionCarga += 1
        If PosicionCarga < EmpleadosCarga.Rows.Count Then
            MostrarEmpleadoCarga()
        Else
            PanelGrabar.Visible = False
            PanelOpciones.Visible = True
        End If
        CargarGrillaDeclara()
    End Sub

    Private Sub TextBoxRemuneracion_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxRemuneracion.KeyPress
        ' Either comma or period becomes the culture's decimal separator, once.
        Dim Separador As String = Globalization.NumberFormatInfo.CurrentInfo.CurrencyDecimalSeparator
        If e.KeyChar = "," Or e.KeyChar = "." Then
            ' Assigning the separator string to the Char takes its first character. A second
            ' separator is rejected, so where the comma is the separator, a period typed into text
            ' that already holds a comma is dropped.
            e.KeyChar = Separador
            If TextBoxRemuneracion.Text.Contains(Separador) Then e.Handled = True
        End If
        If SoloNumerosMoneda(Asc(e.KeyChar)) = 0 Then e.Handled = True
        If e.KeyChar = ChrW(Keys.Enter) Then TextBoxAporte.Focus()
    End Sub

    ''' <summary>
    ''' With CalculaPorcentaje on, the remuneration gives the aporte and, for an affiliate, the cuota.
    ''' </summary>
    Private Sub TextBoxRemuneracion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxRemuneracion.LostFocus
        If IsNumeric(TextBoxRemuneracion.Text) Then
            TextBoxRemuneracion.Text = FormatNumber(TextBoxRemuneracion.Text, 2)
            ' The computed amounts overwrite any aporte and cuota typed before. With
            ' CalculaPorcentaje off they are left alone. For example, 1,000.00 with
            ' PorcentajeCuota 2 gives a cuota of 20.00.
            If CalculaPorcentaje Then
                TextBoxAporte.Text = FormatNumber(CDec(TextBoxRemuneracion.Text) * PorcentajeAporte / 100, 2)
                If TextBoxCuota.Enabled Then TextBoxCuota.Text = FormatNumber(CDec(TextBoxRemuneracion.Text) * PorcentajeCuota / 100, 2)
            End If
        End If
    End Sub

    Private Sub ButtonCancelarGenera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancelarGenera.Click
        ' IniciaGroupGenerar stays true through the reset, so selection changes raised during it
        ' load no company and clear no interest.
        IniciaGroupGenerar = True
        PreparaGroupBoxGenerar()
        IniciaGroupGenerar = False
    End Sub

    Private Sub ButtonGeneraCierra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGeneraCierra.Click
        ActivaBarra()
    End Sub

End Class
