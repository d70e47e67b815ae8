''' <summary>
''' Drives the Generar panel of FormPrincipal as a user would, on a new database. AbrirPeriodo adds
''' one company with two employees, GOMEZ as an affiliate and LOPEZ as a non-affiliate. It then
''' picks that company and confirms period 202611 with an Enter key. CargarMontos enters each
''' employee's amounts in the Carga Manual tab. Totales reads the seven total labels, and Esperado
''' formats the expected ones in the current culture, so the two string arrays can be compared
''' directly. Every test closes the form in Finally, and it checks both the form's labels and the
''' Envios rows written through Consultar.
''' </summary>
Public Class Declaracion

    ''' <summary>
    ''' Opens the Generar panel on period 2026/11 of a company with an affiliate and a non-affiliate.
    ''' </summary>
    Friend Shared Function AbrirPeriodo() As FormPrincipal
        Dim f = Abrir()
        CompletarEstudio(f)
        Consultar("INSERT INTO Empresas ( IdEmpresa, CUIT, Descripcion, Activa, Verificada ) VALUES (1, '30-71234567-1', 'METALURGICA DEL LITORAL SA', 'S', 'S')")
        Consultar("INSERT INTO Empleados ( Empresa, CUIL, Nombre, Ingreso, Afiliado, Activo ) VALUES " &
                  "(1, '20-12345678-6', 'GOMEZ ANA', '2020-03-01', 'S', 'S'), (1, '20-28555444-7', 'LOPEZ LUIS', '2020-03-01', 'N', 'S')")
        f.ButtonGenerar.PerformClick()
        ' Index 0 is the only company that was inserted.
        f.ComboBoxEmpresasGenera.SelectedIndex = 0
        f.MaskedTextBoxPeriodo.Text = "202611"
        ' Char 13 is Enter, which confirms the typed period and enables the tabs.
        Llamar(f, "MaskedTextBoxPeriodo_KeyPress", f.MaskedTextBoxPeriodo, New KeyPressEventArgs(ChrW(13)))
        Return f
    End Function

    ''' <summary>
    ''' Carga Manual of both employees: remuneración, aporte, cuota and otros of each.
    ''' </summary>
    Friend Shared Sub CargarMontos(ByVal f As FormPrincipal, ParamArray montos As String())
        f.TabControlGenerar.SelectedIndex = 1
        f.ButtonGrabar.PerformClick()
        ' The amounts go in groups of four, one group for each employee in the order the form
        ' shows them, so the count must be a multiple of four.
        For i = 0 To montos.Length - 1 Step 4
            f.TextBoxRemuneracion.Text = montos(i)
            f.TextBoxAporte.Text = montos(i + 1)
            ' Cuota is disabled for a non-affiliate, so the third value of that employee's group
            ' is ignored.
            If f.TextBoxCuota.Enabled Then f.TextBoxCuota.Text = montos(i + 2)
            f.TextBoxOtrosConceptos.Text = montos(i + 3)
            f.ButtonGrabaAportes.PerformClick()
        Next
    End Sub

    Friend Shared Function Totales(ByVal f As FormPrincipal) As String()
        ' The order is employees, affiliates, aporte, cuota, otros, intereses and depósito, which
        ' matches Esperado.
        Return {f.LabelEmpleadosDeclara.Text, f.LabelAfiliadosDeclara.Text, f.LabelTotalAporte.Text, f.LabelTotalCuota.Text,
                f.LabelTotalOtros.Text, f.LabelTotalIntereses.Text, f.LabelTotalDeposito.Text}
    End Function

    Friend Shared Function Esperado(ByVal empleados As Integer, ByVal afiliados As Integer, ParamArray montos As Double()) As String()
        ' For example, 6700.5 becomes "6,700.50" under en-US, the same text that the labels show.
        Return {empleados.ToString(), afiliados.ToString()}.Concat(montos.Select(Function(m) FormatNumber(m, 2))).ToArray()
    End Function

    <Fact>
    Public Sub CargaManualDeDosEmpleadosDaLosTotales()
        Dim f = AbrirPeriodo()
        Try
            Assert.True(f.TabControlGenerar.Enabled)
            ' For period 2026/11, the due date is 15 December and electronic payment runs to 20
            ' December, at a 3 % rate.
            Assert.Equal(#12/15/2026#.ToShortDateString(), f.LabelFechaVencimiento.Text)
            Assert.Equal(#12/20/2026#.ToShortDateString(), f.LabelFechaPagoElectronico.Text)
            Assert.Equal(Format(3, "0.00") & " %", f.LabelTasa.Text)
            f.TabControlGenerar.SelectedIndex = 1
            f.ButtonGrabar.PerformClick()
            Assert.True(f.PanelGrabar.Visible And Not f.PanelOpciones.Visible)
            Assert.Equal("20-12345678-6", f.LabelCUILGenera.Text)
            f.TextBoxRemuneracion.Text = "100000"
            f.TextBoxAporte.Text = "2000"
            f.TextBoxCuota.Text = "3000"
            f.TextBoxOtrosConceptos.Text = "100.5"
            f.ButtonGrabaAportes.PerformClick()
            Assert.Equal("20-28555444-7", f.LabelCUILGenera.Text)
            Assert.False(f.TextBoxCuota.Enabled)
            f.TextBoxRemuneracion.Text = "80000"
            f.TextBoxAporte.Text = "1600"
            f.ButtonGrabaAportes.PerformClick()
            Assert.True(f.PanelOpciones.Visible And Not f.PanelGrabar.Visible)
            ' Aporte is 2000 + 1600 = 3600, and cuota is 3000 from the affiliate only. Otros is
            ' 100.5 and there is no interest, so the deposit is 3600 + 3000 + 100.5 = 6700.5.
            Assert.Equal(Esperado(2, 1, 3600, 3000, 100.5, 0, 6700.5), Totales(f))
            ' The numeric deposit behind the label must match to two decimal places.
            Assert.Equal(6700.5, CDbl(Campo(f, "NumTotalDeposito")), 2)
            Assert.True(f.ButtonGeneraDeclara.Enabled)
            f.RadioButtonRectificativa.Checked = True
            ' A rectificativa starts with its own empty totals and grid. Going back to the
            ' original shows its two rows again.
            Assert.Equal(Esperado(0, 0, 0, 0, 0, 0, 0), Totales(f))
            Assert.Equal(0, f.DataGridViewDeclaras.RowCount)
            f.RadioButtonOriginal.Checked = True
            Assert.Equal(2, f.DataGridViewDeclaras.RowCount)
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub SegundoVencimientoSumaInteresesYElPrimeroLosSaca()
        Dim f = AbrirPeriodo()
        Try
            ' LOPEZ's cuota "" is skipped because the box is disabled.
            CargarMontos(f, "100000", "2000", "3000", "100", "80000", "1600", "", "0")
            f.TabControlGenerar.SelectedIndex = 0
            f.RadioButtonSegundoVencimiento.PerformClick()
            Assert.True(f.DateTimePickerSegundoVencimiento.Enabled)
            ' 15 December to 4 January is 20 days. The first employee owes 2000 + 3000 + 100 =
            ' 5100 and the second 1600, so 2 % gives 102 + 32 = 134, and the deposit becomes 6700
            ' + 134 = 6834.
            f.DateTimePickerSegundoVencimiento.Value = #1/4/2027#
            ' 20 days at 3 % a month: 2 % of 5100 and of 1600.
            Assert.Equal(Esperado(2, 1, 3600, 3000, 100, 134, 6834), Totales(f))
            ' The second due date is stored as yyyymmdd in the original's Envios row.
            Assert.Equal({"20270104"}, Consultar("SELECT SegundoVencimiento AS Fila FROM Envios WHERE Tipo = 'O'"))
            f.RadioButtonPrimerVencimiento.PerformClick()
            Assert.Equal(Esperado(2, 1, 3600, 3000, 100, 0, 6700), Totales(f))
            ' Going back to the first due date stores 20000101 and removes the interest.
            Assert.Equal({"20000101"}, Consultar("SELECT SegundoVencimiento AS Fila FROM Envios WHERE Tipo = 'O'"))
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub CalculaPorcentajeLlenaAporteYCuotaDelAfiliado()
        Dim f = AbrirPeriodo()
        Try
            ' Raising the click toggles the box and runs its handler, which saves PORAUT as S.
            Llamar(f.CheckBoxCalculaPorcentaje, "OnClick", EventArgs.Empty)
            Assert.Equal({"S"}, Consultar("SELECT DatoTexto AS Fila FROM Dominios WHERE IdDominio = 'PORAUT'"))
            f.TabControlGenerar.SelectedIndex = 1
            f.ButtonGrabar.PerformClick()
            f.TextBoxRemuneracion.Text = "100000"
            Llamar(f, "TextBoxRemuneracion_LostFocus", f.TextBoxRemuneracion, EventArgs.Empty)
            ' With the percentage on, 100000 gives an aporte of 2 % (2000) and, for the affiliate,
            ' a cuota of 3 % (3000).
            Assert.Equal({FormatNumber(2000, 2), FormatNumber(3000, 2)}, {f.TextBoxAporte.Text, f.TextBoxCuota.Text})
            f.ButtonGrabaAportes.PerformClick()
            f.TextBoxRemuneracion.Text = "80000"
            Llamar(f, "TextBoxRemuneracion_LostFocus", f.TextBoxRemuneracion, EventArgs.Empty)
            ' For the non-affiliate only the aporte (1600) is filled, and the cuota stays empty.
            Assert.Equal({FormatNumber(1600, 2), ""}, {f.TextBoxAporte.Text, f.TextBoxCuota.Text})
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub CuotaMinimaSalvoExcepcion()
        Dim f = AbrirPeriodo()
        Try
            f.TabControlGenerar.SelectedIndex = 1
            f.ButtonGrabar.PerformClick()
            ' The message list is cleared so that only the messages from the cuota checks below
            ' are counted.
            Mensajes.Clear()
            f.TextBoxCuota.Text = "1000"
            Llamar(f, "TextBoxCuota_LostFocus", f.TextBoxCuota, EventArgs.Empty)
            ' A cuota of 1000 is raised to the 1500 minimum with one message. The Replace makes
            ' the check independent of the culture's decimal separator.
            Assert.Equal("1500.00", f.TextBoxCuota.Text.Replace(",", "."))
            Assert.Single(Mensajes)
            f.CheckBoxExcepcion.Checked = True
            f.TextBoxCuota.Text = "1000"
            Llamar(f, "TextBoxCuota_LostFocus", f.TextBoxCuota, EventArgs.Empty)
            Assert.Equal(FormatNumber(1000, 2), f.TextBoxCuota.Text)
            ' With the exception checked, 1000 stays and no second message is added.
            Assert.Single(Mensajes)
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub LasTeclasDeLosImportesYDelPeriodo()
        Dim f = AbrirPeriodo()
        Try
            ' The key that goes into the box, or Nothing when the handler refuses it.
            Dim Tecla = Function(Manejador As String, Caja As Control, Texto As String, Letra As Char) As Object
                            Caja.Text = Texto
                            Dim Evento As New KeyPressEventArgs(Letra)
                            Llamar(f, Manejador, Caja, Evento)
                            Return If(Evento.Handled, Nothing, CObj(Evento.KeyChar))
                        End Function
            ' Every amount box follows the same rules: digits pass, letters are refused, a comma
            ' becomes a point, a second point is refused, and backspace (char 8) passes.
            For Each Caja In {f.TextBoxRemuneracion, f.TextBoxAporte, f.TextBoxCuota, f.TextBoxOtrosConceptos}
                Dim Manejador = Caja.Name & "_KeyPress"
                Assert.Equal("5"c, Tecla(Manejador, Caja, "", "5"c))
                Assert.Null(Tecla(Manejador, Caja, "", "a"c))
                Assert.Equal("."c, Tecla(Manejador, Caja, "12", ","c))
                Assert.Null(Tecla(Manejador, Caja, "12.5", "."c))
                Assert.Equal(ChrW(8), Tecla(Manejador, Caja, "12", ChrW(8)))
            Next
            ' A full six-digit period refuses another key, while a partial one still takes a
            ' digit.
            Assert.Null(Tecla("MaskedTextBoxPeriodo_KeyPress", f.MaskedTextBoxPeriodo, "202611", "x"c))
            Assert.Equal("7"c, Tecla("MaskedTextBoxPeriodo_KeyPress", f.MaskedTextBoxPeriodo, "2026", "7"c))
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub CancelarDejaElPanelSinEmpresaNiPeriodo()
        Dim f = AbrirPeriodo()
        Try
            f.RadioButtonRectificativa.Checked = True
            f.ButtonCancelarGenera.PerformClick()
            Assert.False(f.TabControlGenerar.Enabled)
            ' Cancel disables the tabs, but the original and the rectificativa row that was
            ' created by checking the rectificativa both stay in Envios.
            Assert.Equal({"1/202611/O", "1/202611/R"}, Consultar("SELECT Empresa || '/' || Periodo || '/' || Tipo AS Fila FROM Envios ORDER BY Tipo"))
        Finally
            Cerrar()
        End Try
    End Sub

End Class
