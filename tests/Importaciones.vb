''' <summary>
''' Checks the ways a period's amounts can be loaded from a file: a ';' separated text, a
''' fixed-width text, a spreadsheet with chosen columns, and a copy from another period. Importar
''' writes the given lines to a temporary file, queues its path for the dialog the button opens,
''' clicks, then deletes the file. After each failure the tests check that totals and stored
''' remunerations are still those from CargarMontos, so a rejected file changes nothing in the
''' period.
''' </summary>
Public Class Importaciones

    Private Shared Sub Importar(ByVal f As FormPrincipal, ByVal boton As Button, ByVal ParamArray lineas As String())
        Dim Archivo = Path.GetTempFileName()
        File.WriteAllLines(Archivo, lineas)
        Archivos.Enqueue(Archivo)
        boton.PerformClick()
        ' The click runs the whole import before returning, so the file can be removed right away.
        File.Delete(Archivo)
    End Sub

    <Fact>
    Public Sub ImportaTxtDeDosEmpleados()
        Dim f = Declaracion.AbrirPeriodo()
        Try
            f.TabControlGenerar.SelectedIndex = 1
            ' Amounts are in hundredths. 200000 and 160000 give aporte 2000 + 1600 = 3600, 300000
            ' gives cuota 3000 and 10050 gives otros 100.5, so the deposit is 3600 + 3000 + 100.5
            ' = 6700.5.
            Importar(f, f.ButtonImportarAportes, "20123456786;10000000;200000;300000;10050", "20285554447;8000000;160000;0;0")
            Assert.Equal({"La importación termino !!"}, Mensajes.Skip(1))
            Assert.Equal(Declaracion.Esperado(2, 1, 3600, 3000, 100.5, 0, 6700.5), Declaracion.Totales(f))
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub TxtConUnCampoMaloDiceLaLineaYDejaElPeriodo()
        Dim f = Declaracion.AbrirPeriodo()
        Try
            Declaracion.CargarMontos(f, "100000", "2000", "3000", "100", "80000", "1600", "", "0")
            ' Each bad second line is paired with the start of its message: four fields instead of
            ' five, a ten-digit CUIL, a CUIL with a dash, an empty remuneración, a letter in
            ' aporte, an empty cuota, and a letter in otros conceptos.
            Dim Malas = {({"20285554447;8000000;160000;0"}, "En la linea 2 verifique que los separadores"),
                         ({"2028555444;8000000;160000;0;0"}, "En la linea 2 el campo CUIL debe ser numerico, sin guiones ni espacios y tener 11"),
                         ({"20-28555444;8000000;160000;0;0"}, "En la linea 2 el campo CUIL debe ser numerico, sin guiones ni espacios"),
                         ({"20285554447;;160000;0;0"}, "En la linea 2 el campo remuneración no debe ser nulo"),
                         ({"20285554447;8000000;ABC;0;0"}, "En la linea 2 el campo aporte debe ser numerico"),
                         ({"20285554447;8000000;160000;;0"}, "En la linea 2 el campo cuota no debe ser nulo"),
                         ({"20285554447;8000000;160000;0;X"}, "En la linea 2 el campo otros conceptos debe ser numerico")}
            For Each Mala In Malas
                Mensajes.Clear()
                Importar(f, f.ButtonImportarAportes, {"20123456786;1;1;1;1"}.Concat(Mala.Item1).ToArray())
                Assert.Single(Mensajes)
                Assert.StartsWith(Mala.Item2, Mensajes(0))
                Assert.Equal(Declaracion.Esperado(2, 1, 3600, 3000, 100, 0, 6700), Declaracion.Totales(f))
                ' Remuneración is stored in hundredths, so 100000 / 100 gives 1000.
                Assert.Equal({"1000", "800"}, Consultar("SELECT CAST(Remuneracion / 100 AS INTEGER) AS Fila FROM Declaras ORDER BY Empleado"))
            Next
            Mensajes.Clear()
            ' A path that does not exist is reported with the generic error prefix, and the period
            ' is left untouched.
            Archivos.Enqueue(Path.Combine(Path.GetTempPath(), "NoEsta.txt"))
            f.ButtonImportarAportes.PerformClick()
            Assert.StartsWith("Hubo un error : ", Mensajes.Single())
            Assert.Equal({"1000", "800"}, Consultar("SELECT CAST(Remuneracion / 100 AS INTEGER) AS Fila FROM Declaras ORDER BY Empleado"))
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub ImportaHollistorDeAnchoFijo()
        Dim f = Declaracion.AbrirPeriodo()
        Try
            f.TabControlGenerar.SelectedIndex = 1
            ' Builds one 415-character line: the CUIL at offset 131, remuneración at 371, aporte
            ' at 383 and cuota at 395, with each amount ten characters wide.
            Dim Linea = Function(cuil As String, remuneracion As String, aporte As String, cuota As String) _
                Space(131) & cuil & Space(229) & remuneracion & Space(2) & aporte & Space(2) & cuota & Space(10)
            ' '0010000000' gives 100000, and '08.000.000' with its dots gives 80000. The
            ' minus-signed aportes add up to a positive 3600. With no otros field, the total is
            ' 3600 + 3000 = 6600.
            Importar(f, f.ButtonHollistor, Linea("20123456786", "0010000000", "-000200000", "-000300000"),
                                           Linea("20285554447", "08.000.000", "-000160000", "0000000000"))
            Assert.Equal(Declaracion.Esperado(2, 1, 3600, 3000, 0, 0, 6600), Declaracion.Totales(f))
            Assert.Equal({"100000", "80000"}, Consultar("SELECT CAST(Remuneracion AS INTEGER) AS Fila FROM Declaras ORDER BY Empleado"))
            ' A line whose amount is not a number stops the import and leaves the period as it was.
            Mensajes.Clear()
            ' The first line carries a new remuneración, but the second has letters, so neither is
            ' stored and the values remain 100000 and 80000.
            Importar(f, f.ButtonHollistor, Linea("20123456786", "0050000000", "-000200000", "-000300000"),
                                           Linea("20285554447", "08.000,OO0", "-000160000", "0000000000"))
            Assert.Single(Mensajes)
            Assert.Equal({"100000", "80000"}, Consultar("SELECT CAST(Remuneracion AS INTEGER) AS Fila FROM Declaras ORDER BY Empleado"))
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub ImportaBejermanConSusColumnas()
        Dim f = Declaracion.AbrirPeriodo()
        Try
            Declaracion.CargarMontos(f, "100000", "2000", "3000", "100", "80000", "1600", "", "0")
            Archivos.Enqueue(Path.Combine(Carpeta, "Bejerman.xlsx"))
            f.ButtonBejerman.PerformClick()
            Assert.True(f.PanelEstructuraBejerman.Visible)
            Assert.Equal({"Sueldos"}, f.ComboBoxSheet.Items.Cast(Of String))
            f.ComboBoxSheet.SelectedIndex = 0
            ' Index 0 is a blank choice, and the other indices follow the sheet's header row.
            Assert.Equal({"", "CUIL", "Apellido y Nombre", "Remuneracion", "Aporte", "Cuota Sind."}, f.ComboBoxCUIL.Items.Cast(Of String))
            f.ComboBoxCUIL.SelectedIndex = 1
            ' Index 2 points remuneración at the name column, which makes the processing fail.
            f.ComboBoxRemuneracion.SelectedIndex = 2
            f.ComboBoxAporte.SelectedIndex = 4
            f.ComboBoxCuota.SelectedIndex = 5
            ' The names as the remuneración: the error leaves the period as it was, and the sheet open.
            Mensajes.Clear()
            f.ButtonProcesaBejerman.PerformClick()
            Assert.Single(Mensajes)
            Assert.True(f.PanelEstructuraBejerman.Visible)
            Assert.Equal({"100000", "80000"}, Consultar("SELECT CAST(Remuneracion AS INTEGER) AS Fila FROM Declaras ORDER BY Empleado"))
            f.ComboBoxRemuneracion.SelectedIndex = 3
            f.ButtonProcesaBejerman.PerformClick()
            ' A successful run closes the column panel and returns to the options panel.
            Assert.True(f.PanelOpciones.Visible And Not f.PanelEstructuraBejerman.Visible)
            ' Only aporte and cuota come from the sheet, so otros drops to 0 and the total is 3600
            ' + 3000 = 6600.
            Assert.Equal(Declaracion.Esperado(2, 1, 3600, 3000, 0, 0, 6600), Declaracion.Totales(f))
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub CopiaOtroPeriodoAlAbierto()
        Dim f = Declaracion.AbrirPeriodo()
        Try
            Declaracion.CargarMontos(f, "100000", "2000", "3000", "100", "80000", "1600", "", "0")
            f.MaskedTextBoxPeriodo.Text = "202612"
            ' Enter is simulated by calling the KeyPress handler with character 13, which opens
            ' the typed period, empty here.
            Llamar(f, "MaskedTextBoxPeriodo_KeyPress", f.MaskedTextBoxPeriodo, New KeyPressEventArgs(ChrW(13)))
            Assert.Equal(Declaracion.Esperado(0, 0, 0, 0, 0, 0, 0), Declaracion.Totales(f))
            f.ButtonCopiar.PerformClick()
            Assert.True(f.PanelCopiaPeriodo.Visible)
            f.MaskedTextBoxPeriodoCopia.Text = "202611"
            f.ButtonConfirmaCopia.PerformClick()
            Assert.False(f.PanelCopiaPeriodo.Visible)
            Assert.Equal(Declaracion.Esperado(2, 1, 3600, 3000, 100, 0, 6700), Declaracion.Totales(f))
            ' After the copy, each period holds two rows.
            Assert.Equal({"202611", "202611", "202612", "202612"}, Consultar("SELECT Periodo AS Fila FROM Declaras ORDER BY Periodo"))
        Finally
            Cerrar()
        End Try
    End Sub

    <Fact>
    Public Sub CopiarSinPeriodoDejaElAbierto()
        Dim f = Declaracion.AbrirPeriodo()
        Try
            Declaracion.CargarMontos(f, "100000", "2000", "3000", "100", "80000", "1600", "", "0")
            f.ButtonCopiar.PerformClick()
            ' An empty source period copies nothing, so only the two rows of the opened period
            ' remain.
            f.MaskedTextBoxPeriodoCopia.Text = ""
            f.ButtonConfirmaCopia.PerformClick()
            Assert.Equal({"202611", "202611"}, Consultar("SELECT Periodo AS Fila FROM Declaras ORDER BY Periodo"))
        Finally
            Cerrar()
        End Try
    End Sub

End Class
